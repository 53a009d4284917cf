Partial Public Class FrmWO
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' nWO is the work order to open on; 0 (or a number not on file) opens on the last one.
    ''' </summary>
    Public Sub New(ByVal nWO As Long)
        InitializeComponent()
        ' InitializeComponent has to run first so the controls exist before Load touches them; the
        ' requested order number is only kept here and is looked up later in FrmWO_Load.
        nStartWO = nWO
    End Sub

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The designer's components container is released only on an explicit Dispose call, not
        ' when the finalizer runs, before the base form cleans up.
        If disposing AndAlso components IsNot Nothing Then components.Dispose()
        MyBase.Dispose(disposing)
    End Sub

    Private Sub FrmWO_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The order-number index becomes both the remembered browsing index and the table's active
        ' index, so Last, MoveBy and the search dialog all work in order-number sequence.
        cIndex = "WORDER_ORDERNUM"
        SysVar.TWOrderTable.ActiveIndex = cIndex.ToString
        ' OrElse skips the lookup when nStartWO is 0. Otherwise a failed Find also falls back to
        ' Last. For example, New FrmWO(0) and New FrmWO(99999) with no order 99999 both open on
        ' the highest-numbered order.
        If nStartWO = 0 OrElse Not SysVar.TWOrderTable.Find("ORDERNUM:" & nStartWO, cIndex, False, False) Then SysVar.TWOrderTable.Last()
        ' US installs get "Labor" spellings on the label, menus and toolbar.
        If SysFunc.RetIsItUS() Then
            lblLabCap.Text = "Labor:"
            mnuWOLabour.Text = "&Labor"
            mnuWOEditWOLabourDetail.Text = "Work Order &Labor Detail"
            mnuWOViewLabourDetail.Text = "&Labor Detail"
            TSLabour.Text = "Labor"
        End If
        ' Runs only after the table has been positioned, so the screen is filled from whichever
        ' row is now current.
        LoadWORec()
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub ReloadWO(ByVal nWO As Long)
        ' The Find result is not checked, so LoadWORec shows whatever row the table is on
        ' afterwards. The lookup always uses the order-number index, whatever cIndex holds.
        SysVar.TWOrderTable.Find("ORDERNUM:" & nWO, "WORDER_ORDERNUM", False, False)
        LoadWORec()
    End Sub

    ''' <summary>
    ''' Opens a work-order dialog on the displayed order when the user has right 10 in cRight; OK
    ''' reloads the order.
    ''' </summary>
    Private Sub ShowWODialog(ByVal frm As Form, ByVal cRight As String)
        ' Both conditions must pass. With no order displayed (nOrderNum 0) or without the right,
        ' the dialog is never shown.
        If nOrderNum > 0 AndAlso SysFunc.ScrAccess(SysVar.WORKORDER_MAINTENANCE, cRight) Then
            If frm.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then ReloadWO(nOrderNum)
        End If
        ' The caller builds the dialog before this check, so it is disposed here on every path,
        ' including when it was never shown.
        frm.Dispose()
    End Sub

    Private Sub ToolStrip_ItemClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles ToolStrip.ItemClicked
        ' Each toolbar button does what its menu item does.
        Select Case e.ClickedItem.Name.ToString.Trim.ToUpper
            ' The button name is trimmed and upper-cased before matching, so case and stray spaces
            ' don't matter; an unlisted button does nothing. PerformClick raises the menu item's
            ' Click, so each button gets the same permission checks as its menu item.
            Case "TSFIND" : mnuWOFindWOSch.PerformClick()
            Case "TSFINDQS" : mnuWOFindQuickSearch.PerformClick()
            Case "TSNEW" : mnuWONew.PerformClick()
            Case "TSREQUEST" : mnuWOService.PerformClick()
            Case "TSPARTS" : mnuWOParts.PerformClick()
            Case "TSLABOUR" : mnuWOLabour.PerformClick()
            Case "TSPARTSPO" : mnuWOPartPO.PerformClick()
            Case "TSPREVIOUS" : mnuWOPrevious.PerformClick()
            Case "TSNEXT" : mnuWONext.PerformClick()
            Case "TSPRINT" : mnuWOPrintWORequest.PerformClick()
            Case "TSINVOICE" : mnuWOToInvoice.PerformClick()
            Case "TSREMINDER" : mnuWOReminder.PerformClick()
            Case "TSSMSTEXT" : mnuWOSMSText.PerformClick()
            Case "TSEXIT" : mnuWOExit.PerformClick()
        End Select
    End Sub

    Private Sub mnuWOExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuWOExit.Click
        Me.Close()
    End Sub

    Private Sub mnuWONext_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuWONext.Click
        ' Stepping past the last row sets EndOfTable, and the step back returns to the last row.
        ' At the final order, Next therefore just redisplays it.
        SysVar.TWOrderTable.MoveBy(1)
        If SysVar.TWOrderTable.EndOfTable Then SysVar.TWOrderTable.MoveBy(-1)
        LoadWORec()
    End Sub

    Private Sub mnuWOPrevious_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuWOPrevious.Click
        ' Mirrors Next: stepping before the first row sets StartOfTable, and First puts the table
        ' back on row one.
        SysVar.TWOrderTable.MoveBy(-1)
        If SysVar.TWOrderTable.StartOfTable Then SysVar.TWOrderTable.First()
        LoadWORec()
    End Sub

    Private Sub mnuWOFindWOSch_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuWOFindWOSch.Click
        ' The search opens on the displayed order and the current browsing index.
        Dim WOFind As New WOSch(nOrderNum, cIndex.ToString)
        If WOFind.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
            ' The search hands back the order in iWorkOrderNum and its index in iRetData, which
            ' becomes the browsing order.
            cIndex = SysVar.iRetData.ToString
            ' The returned order is located through the order-number index inside ReloadWO,
            ' whatever index the search used.
            ReloadWO(SysVar.iWorkOrderNum)
        End If
        ' The search form is released whether it returned OK or was cancelled.
        WOFind.Dispose()
    End Sub

    Private Sub mnuWOFindQuickSearch_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuWOFindQuickSearch.Click
        Dim cNum As String = InputBox("Enter Work Order Number you are looking for:", "Quick Work Order Search")
        ' InputBox returns an empty string on Cancel, so Cancel and a blank entry both leave
        ' quietly.
        If cNum.Trim.Length = 0 Then Exit Sub
        ' Val reads only the leading number, so "123abc" gives 123 and "abc" gives 0, which fails
        ' the > 0 test. CLng rounds fractions: "12.7" looks up order 13.
        If Val(cNum) > 0 AndAlso SysVar.TWOrderTable.Find("ORDERNUM:" & CLng(Val(cNum)), "WORDER_ORDERNUM", False, False) Then
            LoadWORec()
        Else
            MsgBox("Work Order Number Not on file.", MsgBoxStyle.Critical, "Search Work Order")
            ' After the message the table is put back on the displayed order, because the failed
            ' search may have moved it.
            ReloadWO(nOrderNum)
        End If
    End Sub

    Private Sub mnuWONew_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuWONew.Click
        ' Adding a new order needs the write right "W" on work-order maintenance; the view-only
        ' right "WV" is not enough.
        If Not SysFunc.ScrAccess(SysVar.WORKORDER_MAINTENANCE, "W") Then Exit Sub
        Dim WONew As New EditWD(0, "ADD")
        ' EditWD opens the service request itself and leaves the new number in iWorkOrderNum.
        If WONew.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then ReloadWO(SysVar.iWorkOrderNum)
        ' Disposed whatever the dialog result was.
        WONew.Dispose()
    End Sub

    Private Sub mnuWOEditWOHeader_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuWOEditWOHeader.Click
        ' The header, request, parts and labour items come in pairs: each edit item passes the "W"
        ' right with "EDIT", and each view item passes "WV" with "VIEW".
        ShowWODialog(New EditWD(nOrderNum, "EDIT"), "W")
    End Sub

    Private Sub mnuWOViewWOHeader_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuWOViewWOHeader.Click
        ShowWODialog(New EditWD(nOrderNum, "VIEW"), "WV")
    End Sub

    ''' <summary>
    ''' The mnuWOService handler also lands here, so the toolbar's TSREQUEST button opens the
    ''' request for editing.
    ''' </summary>
    Private Sub mnuWOEditWORequest_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuWOEditWORequest.Click, mnuWOService.Click
        ShowWODialog(New WODet(nOrderNum, "EDIT"), "W")
    End Sub

    Private Sub mnuWOViewWOSRequest_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuWOViewWOSRequest.Click
        ShowWODialog(New WODet(nOrderNum, "VIEW"), "WV")
    End Sub

    Private Sub mnuWOEditWOPartsDetail_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuWOEditWOPartsDetail.Click, mnuWOParts.Click
        ShowWODialog(New WOPart(nOrderNum, "EDIT"), "W")
    End Sub

    Private Sub mnuWOViewPartsDetail_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuWOViewPartsDetail.Click
        ShowWODialog(New WOPart(nOrderNum, "VIEW"), "WV")
    End Sub

    Private Sub mnuWOEditWOLabourDetail_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuWOEditWOLabourDetail.Click, mnuWOLabour.Click
        ShowWODialog(New WOLab(nOrderNum, "EDIT"), "W")
    End Sub

    Private Sub mnuWOViewLabourDetail_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuWOViewLabourDetail.Click
        ShowWODialog(New WOLab(nOrderNum, "VIEW"), "WV")
    End Sub

    Private Sub mnuWOEditShopSupplies_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuWOEditShopSupplies.Click
        ' The same guards as ShowWODialog: there must be a displayed order and the write right.
        If nOrderNum = 0 OrElse Not SysFunc.ScrAccess(SysVar.WORKORDER_MAINTENANCE, "W") Then Exit Sub
        ' The header is found again so the read and the write below act on the displayed order's
        ' row, not on wherever the table was left.
        If Not SysVar.TWOrderTable.Find("ORDERNUM:" & nOrderNum, "WORDER_ORDERNUM", False, False) Then Exit Sub
        ' The prompt is pre-filled with the stored amount in "0.00" form, for example 12.5 shows
        ' as "12.50".
        Dim cAmt As String = InputBox("Enter Shop Supplies Amount. An amount entered turns off the automatic shop supplies calculation.", "Shop Supplies", Format(DBFOpen.GetDoubleData(SysVar.TWOrderTable, "Supplies"), "0.00"))
        If cAmt.Trim.Length = 0 Then Exit Sub
        ' Non-numeric and negative entries are refused; 0 passes both tests and is stored.
        If Not IsNumeric(cAmt) OrElse CDbl(cAmt) < 0 Then
            MsgBox("Shop Supplies Amount must be a positive number.", MsgBoxStyle.Critical, "Shop Supplies")
            Exit Sub
        End If
        ' If the lock can't be taken nothing is written or retotalled, but the order is still
        ' reloaded below.
        If DBFOpen.LockRecord(SysVar.TWOrderTable, "Work Order Header Record") Then
            ' Clearing SupYn is what turns off the automatic calculation named in the prompt, so
            ' the typed amount stays.
            SysVar.TWOrderTable.PutBoolean("SupYn", False)
            ' The amount is kept to two decimals, for example 12.3456 is stored as 12.35.
            SysVar.TWOrderTable.PutDouble("Supplies", System.Math.Round(CDbl(cAmt), 2))
            SysVar.TWOrderTable.Post()
            SysVar.TWOrderTable.Unlock(SysVar.TWOrderTable.CurrentRow.RowId)
            ' Totals are posted only after the new amount is stored and the row unlocked, and only
            ' when the write happened.
            DocLines.PostDocTots(True, nOrderNum)
        End If
        ReloadWO(nOrderNum)
    End Sub

    Private Sub mnuWOPrintWORequest_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuWOPrintWORequest.Click, mnuWOPrintWorkOrder.Click
        ' Printing needs only the view right "WV".
        If nOrderNum = 0 OrElse Not SysFunc.ScrAccess(SysVar.WORKORDER_MAINTENANCE, "WV") Then Exit Sub
        Cursor.Current = Cursors.WaitCursor
        Dim PrntWO As New PrWO(nOrderNum, False)
        PrntWO.ShowDialog(Me)
        PrntWO.Dispose()
        ' The order is reloaded once the print dialog closes so the screen and table position
        ' match the stored order.
        ReloadWO(nOrderNum)
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub llEMail_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles llEMail.LinkClicked
        ' The program's own e-mail screen, sent through the e-mail defaults.
        Dim oMail As New EMail(llEMail.Text.ToString.Trim, " ", " ", "", "", "")
        oMail.ShowDialog(Me)
        oMail.Dispose()
    End Sub

    Private Sub mnuWOToInvoice_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuWOToInvoice.Click
        ' Invoicing is checked against invoice-maintenance rights, not work-order rights.
        If nOrderNum = 0 OrElse Not SysFunc.ScrAccess(SysVar.INVOICE_MAINTENANCE, "W") Then Exit Sub
        If Not SysVar.TWOrderTable.Find("ORDERNUM:" & nOrderNum, "WORDER_ORDERNUM", False, False) Then Exit Sub
        ' A nonzero Invoice field marks an order that has already been invoiced, which stops the
        ' same order from being invoiced twice.
        If DBFOpen.GetInt64Data(SysVar.TWOrderTable, "Invoice") > 0 Then
            MsgBox("Work Order already Invoiced!  Invoice Number: " & CStr(DBFOpen.GetInt64Data(SysVar.TWOrderTable, "Invoice")), MsgBoxStyle.Critical, "Invoice Work Order")
            Exit Sub
        End If
        If MsgBox("Invoice Displayed Work Order?", MsgBoxStyle.YesNo, "Create New Invoice From Work Order Displayed") = MsgBoxResult.No Then Exit Sub
        Cursor.Current = Cursors.WaitCursor
        ' A result of 0 means the order was not found and no invoice was created.
        Dim nInvoice As Long = WOToInvoice(nOrderNum)
        ' The reload happens before the result is reported, so the screen already shows the
        ' invoice number stamped on the order.
        ReloadWO(nOrderNum)
        Cursor.Current = Cursors.Default
        If nInvoice > 0 Then
            If MsgBox("Invoice Number Created From Work Order Displayed: " & CStr(nInvoice) & ".  Open the Invoice?", MsgBoxStyle.YesNo, "Work Order Transfer to Invoice Complete") = MsgBoxResult.Yes Then
                Dim Inv As New FrmInv(nInvoice)
                Inv.ShowDialog(Me)
                Inv.Dispose()
                ' The invoice screen may have changed related data, so the order is reloaded after
                ' it closes.
                ReloadWO(nOrderNum)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Creates an invoice from work order nWO: the header, its labour and part lines as stored, its
    ''' totals and its employee hours. Stock was already taken out when the parts went on the work order. The order is
    ''' marked with the invoice number and the invoice with the order number. Returns the invoice
    ''' number, or 0 when the order is not on file.
    ''' </summary>
    Private Function WOToInvoice(ByVal nWO As Long) As Long
        Dim nInv As Long = 0
        ' t is only another name for the shared work-order table, so every Find through t moves
        ' the cursor that the form also uses.
        Dim t As VistaDB.DDA.IVistaDBTable = SysVar.TWOrderTable
        If Not t.Find("ORDERNUM:" & nWO, "WORDER_ORDERNUM", False, False) Then Return 0
        ' The invoice number is taken before the row is inserted; every detail row below is keyed
        ' to it.
        nInv = SysFunc.ReturnNextInvNo()
        SysVar.TInvoiceTable.Insert()
        SysVar.TInvoiceTable.PutInt64("Invoice", nInv)
        SysVar.TInvoiceTable.PutInt64("OrderNum", nWO)
        SysVar.TInvoiceTable.PutString("InvStat", "OPEN")
        SysVar.TInvoiceTable.PutString("Status", "DUE")
        SysVar.TInvoiceTable.PutBoolean("Void", False)
        SysVar.TInvoiceTable.PutBoolean("BadDebt", False)
        SysVar.TInvoiceTable.PutDateTime("InvDate", Now)
        SysVar.TInvoiceTable.PutDateTime("DueDate", Now.Date)
        ' These money and quantity fields are copied across unchanged under matching column names.
        For Each cCol As String In New String() {"Parts", "Labour", "Supplies", "SubTot", "Gst", "Pst", "OtherTax1", "OtherTax2", "Total", "Discount", "DispPer", "Hours", "Mileage", "Deductible"}
            SysVar.TInvoiceTable.PutDouble(cCol, DBFOpen.GetDoubleData(t, cCol))
        Next
        ' A new invoice owes its full total. For example, a Total of 250.00 gives OutStand 250.00
        ' and Amt_Paid 0.
        SysVar.TInvoiceTable.PutDouble("OutStand", DBFOpen.GetDoubleData(t, "Total"))
        SysVar.TInvoiceTable.PutDouble("Amt_Paid", 0.0)
        SysVar.TInvoiceTable.PutDouble("Interest", 0.0)
        SysVar.TInvoiceTable.PutDouble("HoursDue", 0)
        SysVar.TInvoiceTable.PutDouble("MileageDue", 0)
        SysVar.TInvoiceTable.PutString("KmmpDue", " ")
        ' Text fields are trimmed as they are copied.
        For Each cCol As String In New String() {"Phone", "Cust_Id", "Company", "Comp2", "Addr1", "Addr2", "City", "Province", "PostalCode", "PlateNo", "UnitNo", "Decal", "Remarks", "Mech", "Make", "Model", "Veh_Id", "RegNo", "SixId", "PoNum", "PstNo", "KmMp", "ClaimNo", "Insured", "InsAddr1", "InsAddr2", "InsCity", "InsProvince", "InsPostalCode", "InsPhone", "CustRef", "CostCenter", "BodyStyle", "EngineSerial", "GlCode"}
            SysVar.TInvoiceTable.PutString(cCol, DBFOpen.GetStrData(t, cCol).ToString.Trim)
        Next
        SysVar.TInvoiceTable.PutString("EmpId1", " ")
        SysVar.TInvoiceTable.PutString("EmpId2", " ")
        SysVar.TInvoiceTable.PutString("EmpId3", " ")
        SysVar.TInvoiceTable.PutInt32("Year", DBFOpen.GetInt32Data(t, "Year"))
        SysVar.TInvoiceTable.PutInt64("TruckId", DBFOpen.GetInt64Data(t, "TruckId"))
        For Each cCol As String In New String() {"Acct", "ChgPst", "SupYn", "InsInv", "IncGst", "IncPst", "IncoTax1", "IncoTax2"}
            SysVar.TInvoiceTable.PutBoolean(cCol, DBFOpen.GetBooleanData(t, cCol))
        Next
        ' A null move date stays null; reading Value on a null field is avoided.
        If t.Get("MvDate").IsNull Then SysVar.TInvoiceTable.PutNull("MvDate") Else SysVar.TInvoiceTable.PutDateTime("MvDate", t.Get("MvDate").Value)
        SysVar.TInvoiceTable.PutNull("WarrantyDate")
        SysVar.TInvoiceTable.PutNull("ServiceDue")
        SysVar.TInvoiceTable.PutString("UserId", SysVar.iUserId.ToString.Trim)
        SysVar.TInvoiceTable.PutDateTime("ChgDate", Now)
        SysVar.TInvoiceTable.Post()
        ' Each Insert and Post is followed by an Unlock of the new row's RowId, the same pattern
        ' used for every detail row below.
        SysVar.TInvoiceTable.Unlock(SysVar.TInvoiceTable.CurrentRow.RowId)

        ' The active index must be the order-number index so Next walks this order's rows in
        ' sequence. The loop stops at the first row with a different OrderNum or at end of table.
        ' For example, three labour rows on order 500 become three invoice labour rows, each with
        ' its own DetId.
        SysVar.TWOLabTable.ActiveIndex = "WOLAB_ORDERNUM"
        If SysVar.TWOLabTable.Find("ORDERNUM:" & nWO, "WOLAB_ORDERNUM", False, False) Then
            Do While DBFOpen.GetInt64Data(SysVar.TWOLabTable, "OrderNum") = nWO And Not SysVar.TWOLabTable.EndOfTable
                SysVar.TInvLabTable.Insert()
                SysVar.TInvLabTable.PutInt64("DetId", SysFunc.ReturnInvLabId())
                SysVar.TInvLabTable.PutInt64("Invoice", nInv)
                SysVar.TInvLabTable.PutString("LabNo", DBFOpen.GetStrData(SysVar.TWOLabTable, "LabNo").ToString.Trim)
                SysVar.TInvLabTable.PutString("Descript", DBFOpen.GetStrData(SysVar.TWOLabTable, "Descript").ToString.Trim)
                For Each cCol As String In New String() {"Each", "Hours", "Price", "LineTotal", "Gst", "Pst", "PstAmt", "OtherTax1", "OtherTax2"}
                    SysVar.TInvLabTable.PutDouble(cCol, DBFOpen.GetDoubleData(SysVar.TWOLabTable, cCol))
                Next
                For Each cCol As String In New String() {"ChgPst", "ChgGst", "ChgOtherTax1", "ChgOtherTax2"}
                    SysVar.TInvLabTable.PutBoolean(cCol, DBFOpen.GetBooleanData(SysVar.TWOLabTable, cCol))
                Next
                SysVar.TInvLabTable.PutDateTime("InvDate", Now.Date)
                SysVar.TInvLabTable.PutString("UserId", SysVar.iUserId.ToString.Trim)
                SysVar.TInvLabTable.PutDateTime("ChgDate", Now())
                SysVar.TInvLabTable.Post()
                SysVar.TInvLabTable.Unlock(SysVar.TInvLabTable.CurrentRow.RowId)
                ' Source rows are read only; they are neither locked nor removed, so the work
                ' order keeps its labour lines.
                SysVar.TWOLabTable.Next()
            Loop
        End If

        ' Same walk for parts. No quantity is changed in stock here.
        SysVar.TWOPartTable.ActiveIndex = "WOPART_ORDERNUM"
        If SysVar.TWOPartTable.Find("ORDERNUM:" & nWO, "WOPART_ORDERNUM", False, False) Then
            Do While DBFOpen.GetInt64Data(SysVar.TWOPartTable, "OrderNum") = nWO And Not SysVar.TWOPartTable.EndOfTable
                SysVar.TInvPartTable.Insert()
                SysVar.TInvPartTable.PutInt64("DetId", SysFunc.ReturnInvPartId())
                SysVar.TInvPartTable.PutInt64("Invoice", nInv)
                For Each cCol As String In New String() {"PartNo", "Descript", "PartGroup"}
                    SysVar.TInvPartTable.PutString(cCol, DBFOpen.GetStrData(SysVar.TWOPartTable, cCol).ToString.Trim)
                Next
                For Each cCol As String In New String() {"Each", "Price", "Total", "Gst", "Pst", "PSTAmt", "OtherTax1", "OtherTax2", "Cost", "GstPer", "PstPer", "WarrantyCost"}
                    SysVar.TInvPartTable.PutDouble(cCol, DBFOpen.GetDoubleData(SysVar.TWOPartTable, cCol))
                Next
                For Each cCol As String In New String() {"ChgPst", "ChgGst", "ChgOtherTax1", "ChgOtherTax2", "WarrantyReplacement"}
                    SysVar.TInvPartTable.PutBoolean(cCol, DBFOpen.GetBooleanData(SysVar.TWOPartTable, cCol))
                Next
                SysVar.TInvPartTable.PutInt64("Qty", DBFOpen.GetInt64Data(SysVar.TWOPartTable, "Qty"))
                ' A new invoice part starts with no warranty invoice and no warranty date.
                SysVar.TInvPartTable.PutInt64("WarrantyInvoice", 0)
                SysVar.TInvPartTable.PutNull("WarrantyToDate")
                SysVar.TInvPartTable.PutDateTime("InvDate", Now.Date)
                SysVar.TInvPartTable.PutString("UserId", SysVar.iUserId.ToString.Trim)
                SysVar.TInvPartTable.PutDateTime("ChgDate", Now())
                SysVar.TInvPartTable.Post()
                SysVar.TInvPartTable.Unlock(SysVar.TInvPartTable.CurrentRow.RowId)
                SysVar.TWOPartTable.Next()
            Loop
        End If

        ' The hours entered on the order follow it onto the invoice.
        SysVar.TEmpHoursTable.ActiveIndex = "EMPHOURS_ORDERNUM"
        If SysVar.TEmpHoursTable.Find("ORDERNUM:" & nWO, "EMPHOURS_ORDERNUM", False, False) Then
            Do While DBFOpen.GetInt64Data(SysVar.TEmpHoursTable, "OrderNum") = nWO And Not SysVar.TEmpHoursTable.EndOfTable
                ' A row that can't be locked is skipped and keeps no invoice number; the walk
                ' still moves on.
                If DBFOpen.LockRecord(SysVar.TEmpHoursTable, "Employee Hours Record") Then
                    SysVar.TEmpHoursTable.PutInt64("Invoice", nInv)
                    SysVar.TEmpHoursTable.Post()
                    SysVar.TEmpHoursTable.Unlock(SysVar.TEmpHoursTable.CurrentRow.RowId)
                End If
                SysVar.TEmpHoursTable.Next()
            Loop
        End If

        ' The header is found again before it is locked. If the lock fails the order is not
        ' stamped, yet the new invoice number is still returned.
        If t.Find("ORDERNUM:" & nWO, "WORDER_ORDERNUM", False, False) AndAlso DBFOpen.LockRecord(t, "Work Order Header Record") Then
            t.PutInt64("Invoice", nInv)
            t.Post()
            t.Unlock(t.CurrentRow.RowId)
        End If
        ' Clearing t drops only the local alias; the shared table stays open on the work order.
        t = Nothing
        Return nInv
    End Function
End Class
