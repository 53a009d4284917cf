Partial Public Class FrmInv
    Inherits System.Windows.Forms.Form

#Region " Invoice Screen - load and browse "

    ''' <summary>
    ''' Fills every label and check box from the invoice table's current row, then sets the menus
    ''' through EnableItems. Every handler that changes or looks at an invoice ends here, usually
    ''' through ReFindInv. The customer, cash customer and decal tables are searched along the way
    ''' to fill in contact, balance, fleet and confirmation details that the invoice row does not
    ''' hold.
    ''' </summary>
    Private Sub LoadInvRec()
        Dim cCustNum As String = ""
        Dim cPhone As String = ""
        ' dDate starts as today and is replaced by InvDate further down when that is set. It
        ' decides which GST label is shown, so an invoice with no date gets today's label.
        Dim dDate As Date = Now.Date
        ' Optional labels are hidden or cleared first. A customer with no e-mail, no balance, no
        ' fleet flag or no decal confirmation then shows nothing instead of the values left from
        ' the previous invoice.
        llEMail.Visible = False
        lblContact.ResetText()
        lblCellNo.ResetText()
        lblFax.ResetText()
        lblFleet.Visible = False
        lblCustBal.Visible = False
        lblConf.ResetText()
        lblChg.Text = "Updated by:"
        ' With the cursor past either end of the table (no invoices, or a move that ran off),
        ' lblInvoice is cleared and all status-driven items go off. CurInv then returns 0, which
        ' makes the action handlers exit early, and FrmInv_Shown reads the empty label as "no
        ' invoice on file".
        If SysVar.TInvoiceTable.EndOfTable Or SysVar.TInvoiceTable.StartOfTable Then
            lblInvoice.ResetText()
            EnableItems("")
            Exit Sub
        End If
        ' Puts the invoice table back on the index named by cIndex (set at load or by the last
        ' search), so Next and Previous keep stepping in that order.
        SysVar.TInvoiceTable.ActiveIndex = cIndex.ToString
        cCustNum = DBFOpen.GetStrData(SysVar.TInvoiceTable, "Cust_Id").ToString.Trim.ToUpper
        ' Ids shorter than 20 characters go through FillInSpace with a width of 20 before the
        ' lookup. The cash-customer phone (14) and decal (15) lookups below follow the same
        ' pattern with their own widths.
        If cCustNum.ToString.Length < 20 Then cCustNum = SysFunc.FillInSpace(cCustNum.ToString, 20)
        ' AndAlso skips the customer Find for a blank id, so a cash sale always falls to the Else
        ' branch. An id that is not found in the customer table also falls there.
        If cCustNum.ToString.Trim.Length > 0 AndAlso SysVar.TCustomerTable.Find("CUST_ID:" & SysFunc.PrepareStr(cCustNum.ToString), "CUSTOMER_CUSTID", False, False) Then
            lblCellNo.Text = SysFunc.ReturnPhoneFormat(DBFOpen.GetStrData(SysVar.TCustomerTable, "CellNo").ToString)
            lblContact.Text = DBFOpen.GetStrData(SysVar.TCustomerTable, "Contact").ToString.Trim
            lblFax.Text = SysFunc.ReturnPhoneFormat(DBFOpen.GetStrData(SysVar.TCustomerTable, "Fax").ToString)
            ' The e-mail link is shown only for a non-blank address. It stays hidden from the
            ' reset above otherwise.
            If DBFOpen.GetStrData(SysVar.TCustomerTable, "EMail").ToString.Trim.Length > 0 Then
                llEMail.Visible = True
                llEMail.Text = DBFOpen.GetStrData(SysVar.TCustomerTable, "EMail").ToString.Trim
            End If
            ' Only a positive balance is shown. A zero or credit balance leaves the label hidden.
            If DBFOpen.GetDoubleData(SysVar.TCustomerTable, "Balance") > 0.0 Then
                lblCustBal.Visible = True
                lblCustBal.Text = "Customer Outstanding Balance: " & Format(DBFOpen.GetDoubleData(SysVar.TCustomerTable, "Balance"), "$###,###,##0.00")
            End If
        Else
            ' Cash-sale path: the contact name comes from the cash customer table, keyed by the
            ' invoice's phone. A blank phone skips the lookup and leaves the contact empty.
            cPhone = DBFOpen.GetStrData(SysVar.TInvoiceTable, "Phone").ToString
            If cPhone.ToString.Trim.Length > 0 Then
                If cPhone.ToString.Trim.Length < 14 Then cPhone = SysFunc.FillInSpace(cPhone.ToString.Trim, 14)
                If SysVar.TCashCustTable.Find("PHONE:" & SysFunc.PrepareStr(cPhone.ToString), "CASHCUST_PHONE", False, False) Then
                    lblContact.Text = DBFOpen.GetStrData(SysVar.TCashCustTable, "Contact").ToString.Trim
                End If
            End If
        End If
        ' Reads FLEETCUST from the customer table's current row. The customer-id test limits the
        ' flag to invoices that carry an id. Both operands are evaluated because And is used, not
        ' AndAlso.
        If DBFOpen.GetBooleanData(SysVar.TCustomerTable, "FLEETCUST") And cCustNum.ToString.Trim.Length > 0 Then
            lblFleet.Visible = True
            lblFleet.Text = "FLEET CUSTOMER"
        End If
        ' This label is how the form remembers which invoice is shown. CurInv reads it back, and
        ' most handlers take their invoice number from it.
        lblInvoice.Text = CStr(DBFOpen.GetInt64Data(SysVar.TInvoiceTable, "Invoice"))
        lblCust_Id.Text = DBFOpen.GetStrData(SysVar.TInvoiceTable, "Cust_Id").ToString.Trim
        lblCompany.Text = DBFOpen.GetStrData(SysVar.TInvoiceTable, "Company").ToString.Trim
        lblAddr1.Text = DBFOpen.GetStrData(SysVar.TInvoiceTable, "Addr1").ToString.Trim
        lblAddr2.Text = DBFOpen.GetStrData(SysVar.TInvoiceTable, "Addr2").ToString.Trim
        lblCity.Text = DBFOpen.GetStrData(SysVar.TInvoiceTable, "City").ToString.Trim
        lblProvince.Text = DBFOpen.GetStrData(SysVar.TInvoiceTable, "Province").ToString.Trim
        lblPostalCode.Text = DBFOpen.GetStrData(SysVar.TInvoiceTable, "PostalCode").ToString.Trim
        lblPhone.Text = SysFunc.ReturnPhoneFormat(DBFOpen.GetStrData(SysVar.TInvoiceTable, "Phone").ToString)
        ChkAcct.Checked = DBFOpen.GetBooleanData(SysVar.TInvoiceTable, "Acct")
        ChkChgPst.Checked = DBFOpen.GetBooleanData(SysVar.TInvoiceTable, "ChgPst")
        ChkSupYn.Checked = DBFOpen.GetBooleanData(SysVar.TInvoiceTable, "SupYn")
        ' Builds "Updated by:" followed by the user id and then the change time, with two spaces
        ' between parts. Either part is left off when its field is blank or null.
        If DBFOpen.GetStrData(SysVar.TInvoiceTable, "UserId").ToString.Trim.Length > 0 Then lblChg.Text = lblChg.Text.ToString.Trim & "  " & DBFOpen.GetStrData(SysVar.TInvoiceTable, "UserId").ToString.Trim
        If Not SysVar.TInvoiceTable.Get("ChgDate").IsNull Then lblChg.Text = lblChg.Text.ToString.Trim & "  " & Format(SysVar.TInvoiceTable.Get("ChgDate").Value, "MMM dd,yyyy hh:mm:ss tt")
        lblYear.Text = CStr(DBFOpen.GetInt32Data(SysVar.TInvoiceTable, "Year"))
        lblMake.Text = DBFOpen.GetStrData(SysVar.TInvoiceTable, "Make").ToString.Trim
        lblModel.Text = DBFOpen.GetStrData(SysVar.TInvoiceTable, "Model").ToString.Trim
        lblSixId.Text = DBFOpen.GetStrData(SysVar.TInvoiceTable, "SixId").ToString.Trim
        lblUnitNo.Text = DBFOpen.GetStrData(SysVar.TInvoiceTable, "UnitNo").ToString.Trim
        lblVeh_Id.Text = DBFOpen.GetStrData(SysVar.TInvoiceTable, "Veh_Id").ToString.Trim
        lblPlateNo.Text = DBFOpen.GetStrData(SysVar.TInvoiceTable, "PlateNo").ToString.Trim
        lblRegNo.Text = DBFOpen.GetStrData(SysVar.TInvoiceTable, "RegNo").ToString.Trim
        lblDecal.Text = DBFOpen.GetStrData(SysVar.TInvoiceTable, "Decal").ToString.Trim
        ' The decal number is widened to 15 before searching DECINV_DECAL. A confirmation is shown
        ' only when a matching decal record exists, and the label stays cleared otherwise.
        If lblDecal.Text.Length > 0 AndAlso SysVar.TDecInvTable.Find("DECAL:" & SysFunc.PrepareStr(SysFunc.FillInSpace(lblDecal.Text, 15)), "DECINV_DECAL", False, False) Then
            lblConf.Text = DBFOpen.GetStrData(SysVar.TDecInvTable, "CONFIRMATION").ToString.Trim
        End If
        lblMileage.Text = CStr(DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "Mileage"))
        lblKmMp.Text = DBFOpen.GetStrData(SysVar.TInvoiceTable, "KmMp").ToString.Trim
        lblHours.Text = CStr(DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "Hours"))
        lblMileageDue.Text = CStr(DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "MileageDue"))
        lblKmMpDue.Text = DBFOpen.GetStrData(SysVar.TInvoiceTable, "KmMpDue").ToString.Trim
        lblHoursDue.Text = CStr(DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "HoursDue"))
        lblPoNum.Text = DBFOpen.GetStrData(SysVar.TInvoiceTable, "PoNum").ToString.Trim
        lblPstNo.Text = DBFOpen.GetStrData(SysVar.TInvoiceTable, "PstNo").ToString.Trim
        lblRemarks.Text = DBFOpen.GetStrData(SysVar.TInvoiceTable, "Remarks").ToString.Trim
        lblMech.Text = DBFOpen.GetStrData(SysVar.TInvoiceTable, "Mech").ToString.Trim
        lblEngineSerial.Text = DBFOpen.GetStrData(SysVar.TInvoiceTable, "EngineSerial").ToString.Trim
        lblBodyStyle.Text = DBFOpen.GetStrData(SysVar.TInvoiceTable, "BodyStyle").ToString.Trim
        lblCustRef.Text = DBFOpen.GetStrData(SysVar.TInvoiceTable, "CustRef").ToString.Trim
        lblGlCode.Text = DBFOpen.GetStrData(SysVar.TInvoiceTable, "GLCode").ToString.Trim
        lblCostCenter.Text = DBFOpen.GetStrData(SysVar.TInvoiceTable, "CostCenter").ToString.Trim
        lblOrderNum.Text = CStr(DBFOpen.GetInt64Data(SysVar.TInvoiceTable, "OrderNum"))
        lblMVDate.Text = RetDateText("MvDate")
        lblServiceDue.Text = RetDateText("ServiceDue")
        lblWarrantyDate.Text = RetDateText("WarrantyDate")
        lblDueDate.Text = RetDateText("DueDate")
        ' Money fields use the mask "$###,###,##0.00". For example, 1234.5 shows as "$1,234.50"
        ' and 0 shows as "$0.00".
        lblParts.Text = Format(DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "Parts"), "$###,###,##0.00")
        lblLabour.Text = Format(DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "Labour"), "$###,###,##0.00")
        lblSupplies.Text = Format(DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "Supplies"), "$###,###,##0.00")
        lblDisCount.Text = Format(DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "Discount"), "$###,###,##0.00")
        lblSubTot.Text = Format(DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "SubTot"), "$###,###,##0.00")
        ' Tax and interest amounts use a shorter mask that gives the same look for these amounts.
        ' For example, 56.7 shows as "$56.70".
        lblGst.Text = Format(DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "Gst"), "$#,###,##0.00")
        lblPst.Text = Format(DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "Pst"), "$#,###,##0.00")
        lblOtherTax1.Text = Format(DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "OtherTax1"), "$#,###,##0.00")
        lblOtherTax2.Text = Format(DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "OtherTax2"), "$#,###,##0.00")
        lblInterest.Text = Format(DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "Interest"), "$#,###,##0.00")
        lblTotal.Text = Format(DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "Total"), "$###,###,##0.00")
        lblAmt_Paid.Text = Format(DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "Amt_Paid"), "$###,###,##0.00")
        lblOutStand.Text = Format(DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "OutStand"), "$###,###,##0.00")
        lblDebit.Text = Format(DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "Debit"), "$###,###,##0.00")
        lblCredit.Text = Format(DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "Credit"), "$###,###,##0.00")
        ' The invoice date also replaces dDate here, so the GST caption below matches the date the
        ' invoice was written rather than today.
        If Not SysVar.TInvoiceTable.Get("InvDate").IsNull Then
            dDate = CDate(SysVar.TInvoiceTable.Get("InvDate").Value)
            lblInvDate.Text = "Invoice Date: " & Format(dDate, "MMM dd, yyyy")
        Else
            lblInvDate.Text = "Invoice Date: "
        End If
        ' lblPosted keeps the trimmed InvStat text. The edit and payment handlers compare its
        ' upper-case form against "OPEN" and "CLOSED".
        lblPosted.Text = DBFOpen.GetStrData(SysVar.TInvoiceTable, "InvStat").ToString.Trim
        lblVoid.Visible = DBFOpen.GetBooleanData(SysVar.TInvoiceTable, "Void")
        lblBadDebt.Visible = DBFOpen.GetBooleanData(SysVar.TInvoiceTable, "BadDebt")
        ' Each tax caption is replaced only when its system text is non-blank. Otherwise the
        ' caption set on the form stays.
        If SysVar.iGstText.ToString.Trim.Length > 0 Then lblGstText.Text = SysFunc.GetTaxText("GST", dDate.Date).ToString.Trim & ":"
        If SysVar.iPstText.ToString.Trim.Length > 0 Then
            ChkChgPst.Text = "Charge " & SysVar.iPstText.ToString.Trim
            lblPstNoText.Text = SysVar.iPstText.ToString.Trim & " No.:"
            lblPstText.Text = SysVar.iPstText.ToString.Trim & ":"
        End If
        If SysVar.iOtherTax1Text.ToString.Trim.Length > 0 Then lblOtherTax1Text.Text = SysVar.iOtherTax1Text.ToString.Trim & ":"
        If SysVar.iOtherTax2Text.ToString.Trim.Length > 0 Then lblOtherTax2Text.Text = SysVar.iOtherTax2Text.ToString.Trim & ":"
        ' The Void flag outranks the status text: a voided invoice gets the VOID menu set whatever
        ' InvStat says. Otherwise the upper-cased status is passed, so "open" stored in lower case
        ' still counts as OPEN.
        If DBFOpen.GetBooleanData(SysVar.TInvoiceTable, "Void") Then
            EnableItems("VOID")
        Else
            EnableItems(lblPosted.Text.ToUpper)
        End If
        ' Clearing the two locals at the end does not change anything the method shows.
        cCustNum = Nothing
        cPhone = Nothing
    End Sub

    ''' <summary>
    ''' Returns a blank string for a null date field. Otherwise it formats the date with the "MMM
    ''' dd, yyyy" pattern.
    ''' </summary>
    Private Function RetDateText(ByVal cField As String) As String
        If SysVar.TInvoiceTable.Get(cField).IsNull Then Return ""
        Return Format(SysVar.TInvoiceTable.Get(cField).Value, "MMM dd, yyyy")
    End Function

    ''' <summary>
    ''' An OPEN invoice may be changed; a CLOSED one only re-opened, paid or printed; a VOID one only
    ''' viewed and printed. With no invoice shown only Find, New and Exit stay on.
    ''' </summary>
    Private Sub EnableItems(ByVal cStat As String)
        ' lAny is true for any non-blank status. A status other than OPEN, CLOSED or VOID
        ' therefore keeps view, print, notes, payment and void on, but leaves editing, close and
        ' re-open off. An empty status turns every item listed here off.
        Dim lOpen As Boolean = (cStat = "OPEN")
        Dim lAny As Boolean = (cStat.Length > 0)
        mnuInvEdit.Enabled = lOpen
        mnuInvParts.Enabled = lOpen
        mnuInvLabour.Enabled = lOpen
        TSParts.Enabled = lOpen
        TSLabour.Enabled = lOpen
        TSDiscount.Enabled = lOpen
        TSClose.Enabled = lOpen
        mnuInvStatusCloseDisplayedInvoice.Enabled = lOpen
        mnuInvStatusReOpenClosedInvoice.Enabled = (cStat = "CLOSED")
        ' Void and Payment stay on for both OPEN and CLOSED invoices. They go off once the invoice
        ' is VOID, and when no invoice is shown.
        mnuInvStatusVOIDInvoiceDisplayed.Enabled = lAny And cStat <> "VOID"
        mnuInvStatusMarkRemoveInvoiseDisplayedAsBadDebt.Enabled = (cStat = "CLOSED")
        mnuInvPayment.Enabled = lAny And cStat <> "VOID"
        mnuInvNotes.Enabled = lAny
        mnuInvView.Enabled = lAny
        mnuInvPrint.Enabled = lAny
        TSPrint.Enabled = lAny
        TSNOTES.Enabled = lAny
        mnuInvDeductible.Enabled = lAny
    End Sub

    ''' <summary>
    ''' Seeks the invoice by number on INVOICE_INVOICE and redraws the screen. If the number is not
    ''' found, LoadInvRec shows whatever row the table is then on, or clears the screen at an end of
    ''' table.
    ''' </summary>
    Private Sub ReFindInv(ByVal nInv As Long)
        SysVar.TInvoiceTable.Find("INVOICE:" & CStr(nInv), "INVOICE_INVOICE", False, False)
        LoadInvRec()
    End Sub

    ''' <summary>
    ''' Val yields 0 for a blank label. That is why every handler's "nInv &lt;= 0" test catches the
    ''' case where no invoice is shown.
    ''' </summary>
    Private Function CurInv() As Long
        Return Val(lblInvoice.Text.ToString)
    End Function

    ''' <summary>
    ''' Opens in invoice-number order. The form starts on nStartInv when it is set and found, and
    ''' falls back to the last row of that index otherwise.
    ''' </summary>
    Private Sub FrmInv_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        cIndex = "INVOICE_INVOICE"
        SysVar.TInvoiceTable.ActiveIndex = cIndex.ToString
        If nStartInv > 0 Then
            If Not SysVar.TInvoiceTable.Find("INVOICE:" & CStr(nStartInv), "INVOICE_INVOICE", False, False) Then SysVar.TInvoiceTable.Last()
        Else
            SysVar.TInvoiceTable.Last()
        End If
        cLabSpell = "Labour"
        ' When RetIsItUS is true, every visible Labour caption and tooltip is switched to the
        ' Labor spelling. cLabSpell holds the chosen word for use elsewhere in the class.
        If SysFunc.RetIsItUS() Then
            cLabSpell = "Labor"
            lblLabourCap.Text = "Labor:"
            mnuInvLabour.Text = "&Labor"
            mnuInvEditInvoiceLabourDetail.Text = "Invoice &Labor Detail"
            mnuInvViewLabourDetail.Text = "&Labor Detail"
            mnuInvFindSearchByLabourCode.Text = "Search Invoice by Labor Code"
            TSLabour.Text = "Labor"
            TSLabour.ToolTipText = "Invoice Labor"
        End If
        LoadInvRec()
        ' Puts back the default cursor, in case a wait cursor was set before the form was opened.
        Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' Runs after Load has drawn the first record. An empty invoice label means LoadInvRec found no
    ''' row, so the user is offered a new invoice straight away.
    ''' </summary>
    Private Sub FrmInv_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        If lblInvoice.Text.Trim.Length = 0 Then
            If MsgBox("No Invoice on file. Create a New Invoice?", MsgBoxStyle.YesNo, "Invoice") = MsgBoxResult.Yes Then
                Call mnuInvNew_Click(sender, e)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Resetting nStartInv means a later opening without a start invoice begins at the last invoice
    ''' rather than the one asked for before.
    ''' </summary>
    Private Sub FrmInv_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        cIndex = Nothing
        nStartInv = 0
        GC.Collect()
    End Sub

    Private Sub FrmInv_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' Enter is swallowed and replaced with a Tab key, so pressing Enter moves focus to the
        ' next control instead of triggering anything else.
        If e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Return) Then
            e.Handled = True
            SendKeys.Send("{Tab}")
        End If
    End Sub

    Private Sub mnuInvExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuInvExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Steps one row forward in the current index. If that runs off the end, it steps back, so the
    ''' last invoice stays on screen instead of the cleared one.
    ''' </summary>
    Private Sub mnuInvNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuInvNext.Click
        SysVar.TInvoiceTable.ActiveIndex = cIndex.ToString
        SysVar.TInvoiceTable.MoveBy(1)
        If SysVar.TInvoiceTable.EndOfTable Then SysVar.TInvoiceTable.MoveBy(-1)
        LoadInvRec()
    End Sub

    ''' <summary>
    ''' Steps one row back. Running past the start returns to the first row, so the first invoice
    ''' stays on screen.
    ''' </summary>
    Private Sub mnuInvPrevious_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuInvPrevious.Click
        SysVar.TInvoiceTable.ActiveIndex = cIndex.ToString
        SysVar.TInvoiceTable.MoveBy(-1)
        If SysVar.TInvoiceTable.StartOfTable Then SysVar.TInvoiceTable.First()
        LoadInvRec()
    End Sub

    Private Sub ToolStrip_ItemClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles ToolStrip.ItemClicked
        ' Dispatch is by item name in upper case, so the names must stay as listed. An unlisted
        ' item does nothing. Handlers that test sender (such as the payment menus) get the
        ' ToolStrip here, not a menu item.
        Select Case e.ClickedItem.Name.ToString.Trim.ToUpper
            Case "TSFIND" : Call mnuInvFindInvSch_Click(sender, e)
            Case "TSFINDQS" : Call mnuInvFindQuickSearch_Click(sender, e)
            Case "TSFINDDETAIL" : Call mnuInvFindSearchByDetail_Click(sender, e)
            Case "TSNEW" : Call mnuInvNew_Click(sender, e)
            Case "TSPARTS" : Call mnuInvEditInvoicePartsDetail_Click(sender, e)
            Case "TSLABOUR" : Call mnuInvEditInvoiceLabourDetail_Click(sender, e)
            Case "TSPARTSPO" : Call mnuInvPartPO_Click(sender, e)
            Case "TSPREVIOUS" : Call mnuInvPrevious_Click(sender, e)
            Case "TSNEXT" : Call mnuInvNext_Click(sender, e)
            Case "TSNOTES" : Call mnuInvNotesEnterEditNotes_Click(sender, e)
            Case "TSSUBLET" : Call mnuInvSubLet_Click(sender, e)
            Case "TSCLOSE" : Call mnuInvStatusCloseDisplayedInvoice_Click(sender, e)
            Case "TSPRINT" : Call mnuInvPrintInvoice_Click(sender, e)
            Case "TSDISCOUNT" : Call mnuInvEditDiscount_Click(sender, e)
            Case "TSREMINDER" : Call mnuInvVehicleReminder_Click(sender, e)
            Case "TSSMSTEXT" : Call mnuInvSMSText_Click(sender, e)
            Case "TSEXIT" : Call mnuInvExit_Click(sender, e)
        End Select
    End Sub

#End Region

#Region " Find "

    ''' <summary>
    ''' The search dialog starts from the invoice shown. On OK it hands back two values through
    ''' SysVar: iRetData, which becomes the browse index, and iInvoiceNum, the invoice to show.
    ''' Cancel leaves the index and the screen as they were.
    ''' </summary>
    Private Sub OpenSearch(ByVal cWhich As String)
        Dim Sch As New InvSch(CurInv(), cWhich)
        If Sch.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
            cIndex = SysVar.iRetData.ToString
            ReFindInv(SysVar.iInvoiceNum)
        End If
        ' Disposed on both OK and Cancel, since ShowDialog does not dispose a modal form.
        Sch.Dispose()
    End Sub

    Private Sub mnuInvFindInvSch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuInvFindInvSch.Click
        OpenSearch("INVOICE")
    End Sub

    Private Sub mnuInvFindSearchByDetail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuInvFindSearchByDetail.Click
        OpenSearch("DETAIL")
    End Sub

    Private Sub mnuInvFindSearchByLabourCode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuInvFindSearchByLabourCode.Click
        OpenSearch("LABOUR")
    End Sub

    Private Sub mnuInvFindSearchByPartCode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuInvFindSearchByPartCode.Click
        OpenSearch("PART")
    End Sub

    Private Sub mnuInvFindQuickSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuInvFindQuickSearch.Click
        ' The quick search returns only an invoice number, so cIndex and the browse order stay as
        ' they were.
        Dim Sch As New SchQInv(CurInv())
        If Sch.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
            ReFindInv(SysVar.iInvoiceNum)
        End If
        Sch.Dispose()
    End Sub

#End Region

#Region " New / Edit / View "

    Private Sub mnuInvNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuInvNew.Click
        ' Needs write access but no invoice on screen. That is why FrmInv_Shown can call it when
        ' the table is empty.
        If Not SysFunc.ScrAccess(SysVar.INVOICE_MAINTENANCE, "W") Then Exit Sub
        Dim Head As New InvHead(0, "ADD")
        ' The header dialog is opened with invoice 0 in ADD mode. On OK, iInvoiceNum carries the
        ' new invoice's number so it can be shown.
        If Head.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
            ReFindInv(SysVar.iInvoiceNum)
        End If
        Head.Dispose()
    End Sub

    ''' <summary>
    ''' Opens one of the invoice's detail dialogs; after OK the invoice is found again and shown.
    ''' </summary>
    Private Sub OpenDetail(ByVal cForm As String, ByVal cMode As String)
        ' Nothing opens when no invoice is shown. VIEW mode asks for "WV" access and any other
        ' mode asks for "W".
        Dim nInv As Long = CurInv()
        If nInv <= 0 Then Exit Sub
        If Not SysFunc.ScrAccess(SysVar.INVOICE_MAINTENANCE, IIf(cMode = "VIEW", "WV", "W")) Then Exit Sub
        Dim f As Form = Nothing
        ' The callers in this file use seven form codes: HEAD, PART, LAB, NOTE, DISC, DED and
        ' COST. Discount and cost take only the invoice number.
        Select Case cForm
            Case "HEAD" : f = New InvHead(nInv, cMode)
            Case "PART" : f = New InvPart(nInv, cMode)
            Case "LAB" : f = New InvLab(nInv, cMode)
            Case "NOTE" : f = New InvNote(nInv, cMode)
            Case "DISC" : f = New FrmDiscount(nInv)
            Case "DED" : f = New FrmDed(nInv, cMode)
            Case "COST" : f = New InvCost(nInv)
        End Select
        f.ShowDialog(Me)
        f.Dispose()
        ' The invoice is re-read whatever the dialog returned, because a detail dialog may have
        ' changed lines and totals.
        ReFindInv(nInv)
    End Sub

    Private Sub mnuInvEditInvoiceHeader_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuInvEditInvoiceHeader.Click
        OpenDetail("HEAD", "EDIT")
    End Sub

    Private Sub mnuInvEditInvoicePartsDetail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuInvEditInvoicePartsDetail.Click, mnuInvParts.Click
        ' The status is checked again here because the toolbar's Parts button reaches this handler
        ' directly, not only through the menu that EnableItems turns off.
        If lblPosted.Text.ToUpper = "OPEN" Then OpenDetail("PART", "EDIT")
    End Sub

    Private Sub mnuInvEditInvoiceLabourDetail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuInvEditInvoiceLabourDetail.Click, mnuInvLabour.Click
        If lblPosted.Text.ToUpper = "OPEN" Then OpenDetail("LAB", "EDIT")
    End Sub

    Private Sub mnuInvEditDiscount_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuInvEditDiscount.Click
        If lblPosted.Text.ToUpper = "OPEN" Then OpenDetail("DISC", "EDIT")
    End Sub

    Private Sub mnuInvViewInvoiceHeader_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuInvViewInvoiceHeader.Click
        OpenDetail("HEAD", "VIEW")
    End Sub

    Private Sub mnuInvViewPartsDetail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuInvViewPartsDetail.Click
        OpenDetail("PART", "VIEW")
    End Sub

    Private Sub mnuInvViewLabourDetail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuInvViewLabourDetail.Click
        OpenDetail("LAB", "VIEW")
    End Sub

    Private Sub mnuInvNotesEnterEditNotes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuInvNotesEnterEditNotes.Click
        OpenDetail("NOTE", "EDIT")
    End Sub

    Private Sub mnuInvViewInvoiceNotes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuInvViewInvoiceNotes.Click
        OpenDetail("NOTE", "VIEW")
    End Sub

    Private Sub mnuInvDeductibleInsured_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuInvDeductibleInsured.Click
        OpenDetail("DED", "EDIT")
    End Sub

    Private Sub mnuInvPaymentCustomerTotalCostMargin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuInvPaymentCustomerTotalCostMargin.Click
        OpenDetail("COST", "VIEW")
    End Sub

    Private Sub mnuInvNotesDeleteNotes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuInvNotesDeleteNotes.Click
        Dim nInv As Long = CurInv()
        If nInv <= 0 Or Not SysFunc.ScrAccess(SysVar.INVOICE_MAINTENANCE, "W") Then Exit Sub
        ' The Find positions the notes table on this invoice's note row, and that row is what
        ' Delete removes below. No row found means nothing is asked.
        If Not SysVar.TInvNoteTable.Find("INVOICE:" & nInv, "INVNOTE_INVOICE", False, False) Then
            MsgBox("No Notes on file for this Invoice.", MsgBoxStyle.Information, "Delete Invoice Notes")
            Exit Sub
        End If
        If MsgBox("Delete Notes of Invoice Displayed?", MsgBoxStyle.YesNo, "Delete Invoice Notes") = MsgBoxResult.No Then Exit Sub
        ' Deletes only when the row lock is obtained. If the lock fails, the notes stay and
        ' nothing more happens.
        If DBFOpen.LockRecord(SysVar.TInvNoteTable, "Invoice Notes Record") Then SysVar.TInvNoteTable.Delete()
    End Sub

    Private Sub mnuInvEditShopSupplies_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuInvEditShopSupplies.Click
        Dim nInv As Long = CurInv()
        ' Shop supplies can be changed only on an OPEN invoice that is shown. Other invoices
        ' return silently.
        If nInv <= 0 Or lblPosted.Text.ToUpper <> "OPEN" Then Exit Sub
        If Not SysFunc.ScrAccess(SysVar.INVOICE_MAINTENANCE, "W") Then Exit Sub
        If Not SysVar.TInvoiceTable.Find("INVOICE:" & nInv, "INVOICE_INVOICE", False, False) Then Exit Sub
        ' The prompt starts with the current Supplies amount. A blank entry means "calculate
        ' automatically" and a number means a fixed amount.
        Dim cAmt As String = InputBox("Enter Shop Supplies Amount (blank to calculate automatically):", "Shop Supplies", _
                                      CStr(DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "Supplies")))
        If cAmt Is Nothing Then Exit Sub
        ' A blank entry passes this check. Any other text must be numeric, otherwise the entry is
        ' rejected before the record is locked.
        If cAmt.Trim.Length > 0 And Not IsNumeric(cAmt) Then
            MsgBox("Please Enter a valid Amount.", MsgBoxStyle.Critical, "Shop Supplies")
            Exit Sub
        End If
        If Not DBFOpen.LockRecord(SysVar.TInvoiceTable, "Invoice Header Record") Then Exit Sub
        ' SupYn is turned on only for a blank entry. An entered amount turns it off, which
        ' SetSupplies relies on.
        SysVar.TInvoiceTable.PutBoolean("SupYn", cAmt.Trim.Length = 0)
        SysVar.TInvoiceTable.Post()
        SysVar.TInvoiceTable.Unlock(SysVar.TInvoiceTable.CurrentRow.RowId)
        ' The invoice totals are posted after the SupYn flag and before SetSupplies, so an entered
        ' amount is added to whatever totals PostInvTots leaves.
        EstToInv.PostInvTots(nInv)
        ' The amount is rounded to cents first. For example, an entry of 19.999 is stored as
        ' 20.00.
        If cAmt.Trim.Length > 0 Then SetSupplies(nInv, Math.Round(CDbl(cAmt), 2))
        ReFindInv(nInv)
    End Sub

    ''' <summary>
    ''' Puts an entered shop supplies amount on the invoice (SupYn off), with its taxes and totals.
    ''' </summary>
    Private Sub SetSupplies(ByVal nInv As Long, ByVal nSup As Double)
        ' The invoice is sought again because its record was unlocked and other calls ran after
        ' the last lock. The lock must succeed before any field changes.
        If Not SysVar.TInvoiceTable.Find("INVOICE:" & nInv, "INVOICE_INVOICE", False, False) Then Exit Sub
        If Not DBFOpen.LockRecord(SysVar.TInvoiceTable, "Invoice Header Record") Then Exit Sub
        Dim dDate As Date = Now.Date
        If Not SysVar.TInvoiceTable.Get("InvDate").IsNull Then dDate = CDate(SysVar.TInvoiceTable.Get("InvDate").Value)
        ' Taxes use the rates for the invoice date, or today if the date is null. For example,
        ' with supplies of 20.00, a GST rate of 0.05 and a PST rate of 0.07, the GST is 1.00 and
        ' the PST is 1.40 (PST only when ChgPst is on), giving nAdd of 22.40.
        Dim nGst As Double = Math.Round(nSup * SysFunc.GetGSTPercent(dDate), 2)
        Dim nPst As Double = 0.0
        If DBFOpen.GetBooleanData(SysVar.TInvoiceTable, "ChgPst") Then nPst = Math.Round(nSup * SysFunc.GetPSTPercent(dDate), 2)
        Dim nAdd As Double = nSup + nGst + nPst
        ' Supplies is set outright, while SubTot, Gst, Pst, Total and OutStand are raised by the
        ' new amounts. Each is rounded to cents.
        SysVar.TInvoiceTable.PutDouble("Supplies", nSup)
        SysVar.TInvoiceTable.PutDouble("SubTot", Math.Round(DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "SubTot") + nSup, 2))
        SysVar.TInvoiceTable.PutDouble("Gst", Math.Round(DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "Gst") + nGst, 2))
        SysVar.TInvoiceTable.PutDouble("Pst", Math.Round(DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "Pst") + nPst, 2))
        SysVar.TInvoiceTable.PutDouble("Total", Math.Round(DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "Total") + nAdd, 2))
        SysVar.TInvoiceTable.PutDouble("OutStand", Math.Round(DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "OutStand") + nAdd, 2))
        SysVar.TInvoiceTable.Post()
        SysVar.TInvoiceTable.Unlock(SysVar.TInvoiceTable.CurrentRow.RowId)
    End Sub

    Private Sub mnuInvEditCustomer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuInvEditCustomer.Click
        OpenCust("EDIT")
    End Sub

    Private Sub mnuInvViewCustomerInformation_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuInvViewCustomerInformation.Click
        OpenCust("VIEW")
    End Sub

    Private Sub OpenCust(ByVal cMode As String)
        ' Customer screens need a customer id on the invoice. A cash sale gets a message instead.
        Dim cCust As String = lblCust_Id.Text.ToString.Trim
        If cCust.Length = 0 Then
            MsgBox("Invoice Displayed is not for an On-Account customer.", MsgBoxStyle.Information, "Customer")
            Exit Sub
        End If
        If Not SysFunc.ScrAccess(SysVar.CUSTOMER_MAINTENANCE, IIf(cMode = "VIEW", "WV", "W")) Then Exit Sub
        Dim nInv As Long = CurInv()
        Dim CustEd As New CustEdit(cCust, False, cMode)
        ' The invoice is redrawn only when the customer dialog returns OK.
        If CustEd.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then ReFindInv(nInv)
        CustEd.Dispose()
    End Sub

    Private Sub mnuInvViewWorkOrderDetail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuInvViewWorkOrderDetail.Click
        ' Val gives 0 for a blank order number. That marks an invoice not made from a work order.
        Dim nOrd As Long = Val(lblOrderNum.Text)
        If nOrd <= 0 Then
            MsgBox("Invoice Displayed was not created from a Work Order.", MsgBoxStyle.Information, "Work Order Detail")
            Exit Sub
        End If
        If Not SysFunc.ScrAccess(SysVar.WORKORDER_MAINTENANCE, "WV") Then Exit Sub
        Dim WO As New WODet(nOrd, "VIEW")
        WO.ShowDialog(Me)
        WO.Dispose()
        ' Redraws from the label's number, since the work order dialog gets no invoice number of
        ' its own.
        ReFindInv(CurInv())
    End Sub

#End Region

#Region " Status "

    ''' <summary>
    ''' Writes the invoice's A/R transaction (TRANS "I") and its OFFSET lines at the post date.
    ''' nSign -1 writes the reversal used when a closed invoice is re-opened.
    ''' </summary>
    Private Sub PostInvTrans(ByVal nInv As Long, ByVal nSign As Double)
        ' Every value comes from the invoice table's current row, so the caller must have sought
        ' invoice nInv first. Both callers do a Find before calling.
        Dim cCust As String = DBFOpen.GetStrData(SysVar.TInvoiceTable, "Cust_Id").ToString.Trim.ToUpper
        Dim nTrans As Long = SysFunc.ReturnNextTransNo()
        ' aLine and aField are parallel: index i pairs an offset line code with its invoice field.
        ' The positions matter below, with Pst at 3, Gst at 4 and Discount at 8.
        Dim aLine() As String = {"PARTS", "LABOUR", "SUPPLIES", "PST", "GST", "OTAX1", "OTAX2", "INTEREST", "DISCOUNT"}
        Dim aField() As String = {"Parts", "Labour", "Supplies", "Pst", "Gst", "OtherTax1", "OtherTax2", "Interest", "Discount"}
        ' nAmt(8) holds nine amounts, 0 to 8, one per entry of the two arrays.
        Dim nAmt(8) As Double
        For i As Integer = 0 To 8
            nAmt(i) = DBFOpen.GetDoubleData(SysVar.TInvoiceTable, aField(i))
        Next
        SysVar.TTransTable.Insert()
        SysVar.TTransTable.PutInt64("TransNo", nTrans)
        SysVar.TTransTable.PutString("Cust_Id", cCust)
        SysVar.TTransTable.PutString("TransType", "I")
        SysVar.TTransTable.PutDateTime("TransDate", SysVar.dPostDate.Date)
        If Not SysVar.TInvoiceTable.Get("InvDate").IsNull Then SysVar.TTransTable.PutDateTime("InvDate", CDate(SysVar.TInvoiceTable.Get("InvDate").Value))
        SysVar.TTransTable.PutInt64("Invoice", nInv)
        ' Tax amounts are written with the sign applied. For example, a GST of 5.00 goes in as
        ' 5.00 on close and as -5.00 on a reversal.
        SysVar.TTransTable.PutDouble("Gst", nAmt(4) * nSign)
        SysVar.TTransTable.PutDouble("Pst", nAmt(3) * nSign)
        SysVar.TTransTable.PutDouble("OtherTax1", nAmt(5) * nSign)
        SysVar.TTransTable.PutDouble("OtherTax2", nAmt(6) * nSign)
        ' For example, closing an invoice with a Total of 112.00 writes 112.00. A re-open or void
        ' writes -112.00, cancelling it.
        SysVar.TTransTable.PutDouble("Total", DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "Total") * nSign)
        SysVar.TTransTable.PutDouble("Deductible", 0)
        SysVar.TTransTable.PutBoolean("DedPay", False)
        SysVar.TTransTable.PutString("PayType", " ")
        SysVar.TTransTable.PutString("CheqNo", " ")
        ' A reversal is marked both by the ReOpen flag and by the note text. A normal posting gets
        ' False and a single space.
        SysVar.TTransTable.PutBoolean("ReOpen", nSign < 0)
        SysVar.TTransTable.PutString("Notes", IIf(nSign < 0, "Invoice Re-Opened", " "))
        SysVar.TTransTable.PutString("UserId", SysVar.iUserId.ToString.Trim)
        SysVar.TTransTable.PutDateTime("ChgDate", Now)
        SysVar.TTransTable.Post()
        SysVar.TTransTable.Unlock(SysVar.TTransTable.CurrentRow.RowId)
        For i As Integer = 0 To 8
            ' Each non-zero amount gets an offset line whose sign is the reverse of the amount,
            ' except Discount (i = 8), which keeps its own sign. For example, closing with Parts
            ' 100, Gst 5 and Discount 10 posts PARTS -100, GST -5 and DISCOUNT +10; a reversal
            ' posts the same lines with opposite signs. Zero amounts get no line.
            If nAmt(i) <> 0 Then DBFOpen.PostOffset(cCust, nTrans, nInv, nAmt(i) * IIf(i = 8, 1.0, -1.0) * nSign, "I", aLine(i))
        Next
    End Sub

    Private Sub mnuInvStatusCloseDisplayedInvoice_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuInvStatusCloseDisplayedInvoice.Click
        Dim nInv As Long = CurInv()
        If nInv <= 0 Or Not SysFunc.ScrAccess(SysVar.INVOICE_MAINTENANCE, "W") Then Exit Sub
        If Not SysVar.TInvoiceTable.Find("INVOICE:" & nInv, "INVOICE_INVOICE", False, False) Then Exit Sub
        ' The status and Void flag are read from the table rather than the label, so the check
        ' reflects what is stored.
        If DBFOpen.GetStrData(SysVar.TInvoiceTable, "InvStat").ToString.Trim.ToUpper <> "OPEN" Or DBFOpen.GetBooleanData(SysVar.TInvoiceTable, "Void") Then
            MsgBox("Only an Open Invoice can be Closed and Posted.", MsgBoxStyle.Critical, "Close Invoice")
            Exit Sub
        End If
        If MsgBox("Close and Post Invoice Displayed as of " & Format(SysVar.dPostDate, "MMM dd, yyyy") & "?", MsgBoxStyle.YesNo, "Close Invoice") = MsgBoxResult.No Then Exit Sub
        If Not DBFOpen.LockRecord(SysVar.TInvoiceTable, "Invoice Header Record") Then Exit Sub
        ' The amount outstanding is Total + Debit + Credit - Amt_Paid, rounded to cents. For
        ' example, a Total of 112.00 with 50.00 paid and no debit or credit leaves 62.00.
        Dim nOut As Double = Math.Round(DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "Total") + DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "Debit") + _
                             DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "Credit") - DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "Amt_Paid"), 2)
        SysVar.TInvoiceTable.PutString("InvStat", "CLOSED")
        SysVar.TInvoiceTable.PutDouble("OutStand", nOut)
        ' A positive amount outstanding marks the invoice DUE. Zero or less marks it PAID, so
        ' 62.00 gives DUE and a fully paid 0.00 gives PAID.
        SysVar.TInvoiceTable.PutString("Status", IIf(nOut > 0.0, "DUE", "PAID"))
        SysVar.TInvoiceTable.PutString("UserId", SysVar.iUserId.ToString.Trim)
        SysVar.TInvoiceTable.PutDateTime("ChgDate", Now)
        SysVar.TInvoiceTable.Post()
        SysVar.TInvoiceTable.Unlock(SysVar.TInvoiceTable.CurrentRow.RowId)
        ' The A/R transaction is written after the header is posted, so it is read from the row
        ' just closed, including its final totals.
        PostInvTrans(nInv, 1.0)
        ' Only on-account invoices touch a customer's credit figures. Cash sales skip this call.
        If lblCust_Id.Text.Trim.Length > 0 Then SysFunc.UpdateCreditLimit(lblCust_Id.Text.Trim)
        ' This flag is raised after each A/R posting in this file: close, re-open, void and
        ' overdue charges.
        SysVar.iDispArList = True
        ReFindInv(nInv)
    End Sub

    Private Sub mnuInvStatusReOpenClosedInvoice_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuInvStatusReOpenClosedInvoice.Click
        Dim nInv As Long = CurInv()
        ' Re-opening has its own access right, INVOICE_REOPEN, separate from invoice maintenance.
        If nInv <= 0 Or Not SysFunc.ScrAccess(SysVar.INVOICE_REOPEN, "W") Then Exit Sub
        If Not SysVar.TInvoiceTable.Find("INVOICE:" & nInv, "INVOICE_INVOICE", False, False) Then Exit Sub
        If DBFOpen.GetStrData(SysVar.TInvoiceTable, "InvStat").ToString.Trim.ToUpper <> "CLOSED" Then
            MsgBox("Only a Closed Invoice can be Re-Opened.", MsgBoxStyle.Critical, "Re-Open Invoice")
            Exit Sub
        End If
        If MsgBox("Re-Open Closed Invoice Displayed?", MsgBoxStyle.YesNo, "Re-Open Invoice") = MsgBoxResult.No Then Exit Sub
        ' The reversal is written before the status changes, while the closed amounts are still on
        ' the row.
        PostInvTrans(nInv, -1.0)
        ' The invoice is sought again before locking, since PostInvTrans worked on other tables in
        ' between.
        SysVar.TInvoiceTable.Find("INVOICE:" & nInv, "INVOICE_INVOICE", False, False)
        If Not DBFOpen.LockRecord(SysVar.TInvoiceTable, "Invoice Header Record") Then Exit Sub
        SysVar.TInvoiceTable.PutString("InvStat", "OPEN")
        SysVar.TInvoiceTable.PutString("UserId", SysVar.iUserId.ToString.Trim)
        SysVar.TInvoiceTable.PutDateTime("ChgDate", Now)
        SysVar.TInvoiceTable.Post()
        SysVar.TInvoiceTable.Unlock(SysVar.TInvoiceTable.CurrentRow.RowId)
        ' Re-open log ids run one past the last id in REOPEN_REOPENID order. An empty table makes
        ' the first id 1, and a last id of 41 gives 42.
        Dim nId As Long = 1
        SysVar.TReOpenTable.ActiveIndex = "REOPEN_REOPENID"
        SysVar.TReOpenTable.Last()
        If Not SysVar.TReOpenTable.EndOfTable Then nId = DBFOpen.GetInt64Data(SysVar.TReOpenTable, "ReOpenId") + 1
        SysVar.TReOpenTable.Insert()
        SysVar.TReOpenTable.PutInt64("ReOpenId", nId)
        SysVar.TReOpenTable.PutInt64("Invoice", nInv)
        SysVar.TReOpenTable.PutDateTime("TransDate", Now)
        SysVar.TReOpenTable.Post()
        SysVar.TReOpenTable.Unlock(SysVar.TReOpenTable.CurrentRow.RowId)
        If lblCust_Id.Text.Trim.Length > 0 Then SysFunc.UpdateCreditLimit(lblCust_Id.Text.Trim)
        SysVar.iDispArList = True
        ReFindInv(nInv)
    End Sub

    Private Sub mnuInvStatusVOIDInvoiceDisplayed_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuInvStatusVOIDInvoiceDisplayed.Click
        Dim nInv As Long = CurInv()
        ' Voiding needs supervisor access. An invoice that is already void returns without a
        ' message.
        If nInv <= 0 Or Not SysFunc.ScrAccess(SysVar.INVOICE_SUPERVISOR, "W") Then Exit Sub
        If Not SysVar.TInvoiceTable.Find("INVOICE:" & nInv, "INVOICE_INVOICE", False, False) Then Exit Sub
        If DBFOpen.GetBooleanData(SysVar.TInvoiceTable, "Void") Then Exit Sub
        If MsgBox("VOID Invoice Displayed?", MsgBoxStyle.YesNo, "VOID Invoice") = MsgBoxResult.No Then Exit Sub
        ' Only a CLOSED invoice has an A/R posting to reverse. An open one is voided without any
        ' transaction.
        If DBFOpen.GetStrData(SysVar.TInvoiceTable, "InvStat").ToString.Trim.ToUpper = "CLOSED" Then PostInvTrans(nInv, -1.0)
        SysVar.TInvoiceTable.Find("INVOICE:" & nInv, "INVOICE_INVOICE", False, False)
        If Not DBFOpen.LockRecord(SysVar.TInvoiceTable, "Invoice Header Record") Then Exit Sub
        ' InvStat is left as it is. The Void flag alone makes LoadInvRec show the VOID state, and
        ' the amount outstanding is cleared to 0.
        SysVar.TInvoiceTable.PutBoolean("Void", True)
        SysVar.TInvoiceTable.PutDouble("OutStand", 0.0)
        SysVar.TInvoiceTable.PutString("UserId", SysVar.iUserId.ToString.Trim)
        SysVar.TInvoiceTable.PutDateTime("ChgDate", Now)
        SysVar.TInvoiceTable.Post()
        SysVar.TInvoiceTable.Unlock(SysVar.TInvoiceTable.CurrentRow.RowId)
        If lblCust_Id.Text.Trim.Length > 0 Then SysFunc.UpdateCreditLimit(lblCust_Id.Text.Trim)
        SysVar.iDispArList = True
        ReFindInv(nInv)
    End Sub

    Private Sub mnuInvStatusMarkRemoveInvoiseDisplayedAsBadDebt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuInvStatusMarkRemoveInvoiseDisplayedAsBadDebt.Click
        Dim nInv As Long = CurInv()
        If nInv <= 0 Or Not SysFunc.ScrAccess(SysVar.AR_MAINTENANCE, "W") Then Exit Sub
        ' The bad debt dialog does the marking itself. Its menu item is enabled only for CLOSED
        ' invoices.
        Dim BD As New BadDebt(nInv)
        BD.ShowDialog(Me)
        BD.Dispose()
        ReFindInv(nInv)
    End Sub

#End Region

#Region " Print "

    Private Sub mnuInvPrintInvoice_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuInvPrintInvoice.Click
        Dim nInv As Long = CurInv()
        If nInv <= 0 Or Not SysFunc.ScrAccess(SysVar.INVOICE_MAINTENANCE, "WV") Then Exit Sub
        ' A wait cursor shows while the print dialog is prepared. The invoice row is sought first
        ' so the print starts on it.
        Cursor.Current = Cursors.WaitCursor
        SysVar.TInvoiceTable.Find("INVOICE:" & nInv, "INVOICE_INVOICE", False, False)
        ' ONE asks the print form for the single invoice given, with no second argument.
        Dim PrInv As New PrInvoice(nInv, Nothing, "ONE", " ")
        PrInv.ShowDialog(Me)
        PrInv.Dispose()
        ReFindInv(nInv)
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub mnuInvPrintWorkOrder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuInvPrintWorkOrder.Click
        ' Work orders print only for invoices made from one. A zero order number gets a message
        ' instead.
        Dim nOrd As Long = Val(lblOrderNum.Text)
        If nOrd <= 0 Then
            MsgBox("Invoice Displayed was not created from a Work Order.", MsgBoxStyle.Information, "Print Work Order")
            Exit Sub
        End If
        If Not SysFunc.ScrAccess(SysVar.INVOICE_MAINTENANCE, "WV") Then Exit Sub
        Dim PrW As New PrWO(nOrd, False)
        PrW.ShowDialog(Me)
        PrW.Dispose()
        ReFindInv(CurInv())
    End Sub

    Private Sub mnuInvPrintAddressOnEnvelope_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuInvPrintAddressOnEnvelope.Click
        Dim nInv As Long = CurInv()
        If nInv <= 0 Or Not SysFunc.ScrAccess(SysVar.INVOICE_MAINTENANCE, "WV") Then Exit Sub
        ' The envelope uses the customer id and invoice number. The CUSTOMER argument is passed as
        ' the address source.
        Dim Env As New FrmEnv(lblCust_Id.Text.Trim, nInv, "CUSTOMER")
        Env.ShowDialog(Me)
        Env.Dispose()
        ReFindInv(nInv)
    End Sub

    Private Sub mnuInvPrintAllOutstanding_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuInvPrintAllOutstanding.Click
        ' The run of outstanding invoices is per customer, so a cash sale is refused.
        If lblCust_Id.Text.Trim.Length = 0 Then
            MsgBox("Invoice Displayed is not for an On-Account customer.", MsgBoxStyle.Information, "Print Outstanding Invoices")
            Exit Sub
        End If
        If Not SysFunc.ScrAccess(SysVar.INVOICE_MAINTENANCE, "WV") Then Exit Sub
        Dim nInv As Long = CurInv()
        Dim PrRun As New PrCRunTot(lblCust_Id.Text.Trim)
        PrRun.ShowDialog(Me)
        PrRun.Dispose()
        ReFindInv(nInv)
    End Sub

#End Region

#Region " Payments "

    ''' <summary>
    ''' One handler serves four menu items, and sender decides the dialog. Payments are accepted
    ''' only once the invoice is CLOSED, that is, after it has been posted.
    ''' </summary>
    Private Sub mnuInvPaymentOnAccountReceipts_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuInvPaymentOnAccountReceipts.Click, _
            mnuInvPaymentOnAccountPaymentOnInvoice.Click, mnuInvPaymentCashCustomersPayment.Click, mnuInvDeductiblePayment.Click
        Dim nInv As Long = CurInv()
        If nInv <= 0 Or Not SysFunc.ScrAccess(SysVar.AR_MAINTENANCE, "W") Then Exit Sub
        If lblPosted.Text.ToUpper <> "CLOSED" Then
            MsgBox("Close (Post) the Invoice before entering a Payment.", MsgBoxStyle.Critical, "Payment")
            Exit Sub
        End If
        ' The customer receipts item opens a payment screen for the whole account. The other three
        ' items open a payment against the invoice shown.
        If sender Is mnuInvPaymentOnAccountReceipts Then
            Dim Pay As New PayInv(lblCust_Id.Text.Trim)
            Pay.ShowDialog(Me)
            Pay.Dispose()
        Else
            ' Payment on the invoice displayed, on-account or cash sale; Deductible Payment marks it.
            Dim Pay As New PayOneInv(nInv, sender Is mnuInvDeductiblePayment)
            Pay.ShowDialog(Me)
            Pay.Dispose()
        End If
        ReFindInv(nInv)
    End Sub

    ''' <summary>
    ''' Credit card authorization form for the invoice displayed: the customer, the invoice and its
    ''' total, and blank lines for the card holder to fill in and sign.
    ''' </summary>
    Private Sub mnuInvPaymentOnAccountCCForm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuInvPaymentOnAccountCCForm.Click
        Dim nInv As Long = CurInv()
        If nInv <= 0 Or Not SysFunc.ScrAccess(SysVar.INVOICE_MAINTENANCE, "WV") Then Exit Sub
        ' Builds a one-page form in memory from the invoice shown and opens it in the preview
        ' window. Nothing is written to the tables.
        Dim Pdoc As New C1.C1Preview.C1PrintDocument
        Dim tbl As New C1.C1Preview.RenderTable(Pdoc)
        ' Entries come in pairs of caption and value. The 18 entries give 9 rows, and the card
        ' fields are left blank for the card holder to fill in.
        Dim cItems() As String = {"Customer:", lblCompany.Text.Trim, "Invoice #:", Str(nInv).Trim, "Amount:", lblTotal.Text.Trim, _
                                  "Card Type:", "", "Card Number:", "", "Expiry Date:", "", "Name on Card:", "", "Signature:", "", "Date:", ""}
        ' Row 0 is the heading, spanning both columns. The pairs fill rows 1 to 9 below it.
        tbl.Cells(0, 0).SpanCols = 2
        tbl.Cells(0, 0).Text = "CREDIT CARD AUTHORIZATION" & vbCrLf & "I authorize " & SysVar.iClientName & " to charge the amount below to my credit card."
        tbl.Cells(0, 0).Style.FontBold = True
        tbl.Cols(0).Width = 1.5
        ' cItems.Length \ 2 - 1 is 8, so i runs from 0 to 8. Row i + 1 gets entry 2i as its bold
        ' caption and entry 2i + 1 as its value.
        For i As Integer = 0 To cItems.Length \ 2 - 1
            tbl.Cells(i + 1, 0).Text = cItems(i * 2)
            tbl.Cells(i + 1, 0).Style.FontBold = True
            tbl.Cells(i + 1, 1).Text = cItems(i * 2 + 1)
            ' The bottom border draws the line the card holder writes on for each value cell.
            tbl.Cells(i + 1, 1).Style.Borders.Bottom = C1.C1Preview.LineDef.Default
        Next
        tbl.CellStyle.FontSize = 12
        tbl.CellStyle.Padding.All = "3mm"
        Pdoc.Body.Children.Add(tbl)
        Dim View As New PreviewNew(Pdoc, "Print Credit Card Authorization Form", False)
        View.ShowDialog(Me)
        View.Dispose()
        ReFindInv(nInv)
    End Sub

    ''' <summary>
    ''' Overdue charges on the invoice displayed: a closed on-account invoice still owing past its due
    ''' date (as of the post date) takes interest at the rate entered on what it owes. The charge goes
    ''' into the invoice's Interest, Total and OutStand, is posted to A/R as an invoice transaction
    ''' with its INTEREST offset, and an INTEREST row records the invoice charged.
    ''' </summary>
    Private Sub mnuInvPaymentOnAccountOverdueChargesApply_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuInvPaymentOnAccountOverdueChargesApply.Click
        Dim nInv As Long = CurInv()
        If nInv <= 0 Or Not SysFunc.ScrAccess(SysVar.AR_MAINTENANCE, "W") Then Exit Sub
        If Not SysVar.TInvoiceTable.Find("INVOICE:" & nInv, "INVOICE_INVOICE", False, False) Then Exit Sub
        ' The amount outstanding is read from the table, not the label, so the interest is based
        ' on the stored value.
        Dim nOut As Double = DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "OutStand")
        ' Or and OrElse share one precedence level and run left to right, so the null DueDate test
        ' comes before CDate. A missing due date is rejected without being converted. A due date
        ' equal to the post date is not yet overdue.
        If lblCust_Id.Text.Trim.Length = 0 Or lblPosted.Text.ToUpper <> "CLOSED" Or nOut <= 0.0 OrElse SysVar.TInvoiceTable.Get("DueDate").IsNull OrElse _
           CDate(SysVar.TInvoiceTable.Get("DueDate").Value).Date >= SysVar.dPostDate.Date Then
            MsgBox("Overdue Charges apply only to a Closed On-Account Invoice with an amount Outstanding past its Due Date.", MsgBoxStyle.Critical, "Overdue Charges")
            Exit Sub
        End If
        Dim cRate As String = InputBox("Enter the Overdue Interest Rate (%) to charge on " & Format(nOut, "$###,###,##0.00") & ":", "Overdue Charges", "")
        ' A cancelled or blank prompt returns an empty string, which simply leaves without a
        ' message.
        If cRate.Trim.Length = 0 Then Exit Sub
        If Not IsNumeric(cRate) OrElse CDbl(cRate) <= 0.0 Then
            MsgBox("Please Enter a valid Interest Rate.", MsgBoxStyle.Critical, "Overdue Charges")
            Exit Sub
        End If
        ' Interest is a flat percentage of what is owed, rounded to cents. For example, 500.00
        ' outstanding at a rate of 1.5 gives 7.50.
        Dim nInt As Double = Math.Round(nOut * CDbl(cRate) / 100.0, 2)
        If MsgBox("Apply Overdue Charges of " & Format(nInt, "$###,###,##0.00") & " to Invoice Displayed?", MsgBoxStyle.YesNo, "Overdue Charges") = MsgBoxResult.No Then Exit Sub
        If Not DBFOpen.LockRecord(SysVar.TInvoiceTable, "Invoice Header Record") Then Exit Sub
        Dim cCust As String = DBFOpen.GetStrData(SysVar.TInvoiceTable, "Cust_Id").ToString.Trim.ToUpper
        ' Interest, Total and OutStand each go up by the same charge. For example, with a charge
        ' of 7.50, a Total of 112.00 becomes 119.50.
        For Each cField As String In New String() {"Interest", "Total", "OutStand"}
            SysVar.TInvoiceTable.PutDouble(cField, Math.Round(DBFOpen.GetDoubleData(SysVar.TInvoiceTable, cField) + nInt, 2))
        Next
        ' Since a charge is only applied to a positive balance, the invoice stays DUE afterwards.
        SysVar.TInvoiceTable.PutString("Status", "DUE")
        SysVar.TInvoiceTable.PutString("UserId", SysVar.iUserId.ToString.Trim)
        SysVar.TInvoiceTable.PutDateTime("ChgDate", Now)
        SysVar.TInvoiceTable.Post()
        SysVar.TInvoiceTable.Unlock(SysVar.TInvoiceTable.CurrentRow.RowId)
        Dim nTrans As Long = SysFunc.ReturnNextTransNo()
        SysVar.TTransTable.Insert()
        SysVar.TTransTable.PutInt64("TransNo", nTrans)
        SysVar.TTransTable.PutString("Cust_Id", cCust)
        SysVar.TTransTable.PutString("TransType", "I")
        SysVar.TTransTable.PutDateTime("TransDate", SysVar.dPostDate.Date)
        If Not SysVar.TInvoiceTable.Get("InvDate").IsNull Then SysVar.TTransTable.PutDateTime("InvDate", CDate(SysVar.TInvoiceTable.Get("InvDate").Value))
        SysVar.TTransTable.PutInt64("Invoice", nInv)
        ' The charge carries no tax or deductible, so these fields are zeroed and the transaction
        ' total equals the interest alone.
        For Each cField As String In New String() {"Gst", "Pst", "OtherTax1", "OtherTax2", "Deductible"}
            SysVar.TTransTable.PutDouble(cField, 0.0)
        Next
        SysVar.TTransTable.PutDouble("Total", nInt)
        SysVar.TTransTable.PutBoolean("DedPay", False)
        SysVar.TTransTable.PutString("PayType", " ")
        SysVar.TTransTable.PutString("CheqNo", " ")
        SysVar.TTransTable.PutBoolean("ReOpen", False)
        ' The note records the rate as it was typed, for example "Overdue Charges 1.5%".
        SysVar.TTransTable.PutString("Notes", "Overdue Charges " & cRate.Trim & "%")
        SysVar.TTransTable.PutString("UserId", SysVar.iUserId.ToString.Trim)
        SysVar.TTransTable.PutDateTime("ChgDate", Now)
        SysVar.TTransTable.Post()
        SysVar.TTransTable.Unlock(SysVar.TTransTable.CurrentRow.RowId)
        ' The INTEREST offset is negative, the same sign PostInvTrans gives every line other than
        ' Discount.
        DBFOpen.PostOffset(cCust, nTrans, nInv, -nInt, "I", "INTEREST")
        ' The INTEREST row records which invoice was charged, with its id taken from NextId on
        ' INTEREST_INTID.
        Dim nId As Long = SysFunc.NextId("INTEREST", "INTEREST_INTID", "IntId")
        SysVar.TInterestTable.Insert()
        SysVar.TInterestTable.PutInt64("IntId", nId)
        SysVar.TInterestTable.PutInt64("Invoice", nInv)
        SysVar.TInterestTable.Post()
        SysVar.TInterestTable.Unlock(SysVar.TInterestTable.CurrentRow.RowId)
        SysFunc.UpdateCreditLimit(cCust)
        SysVar.iDispArList = True
        ReFindInv(nInv)
    End Sub

    Private Sub mnuInvPaymentCashCustomersReversePayment_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuInvPaymentCashCustomersReversePayment.Click
        Dim nInv As Long = CurInv()
        If nInv <= 0 Or Not SysFunc.ScrAccess(SysVar.AR_MAINTENANCE, "W") Then Exit Sub
        Dim Rev As New PayRev(lblCust_Id.Text.Trim)
        ' For a cash sale there is no customer id, so the search box stays editable. For an
        ' on-account invoice the box is locked to that customer.
        Rev.txtSchCustCode.ReadOnly = (lblCust_Id.Text.Trim.Length = 0)
        Rev.ShowDialog(Me)
        Rev.Dispose()
        ReFindInv(nInv)
    End Sub

    Private Sub mnuInvPaymentAllTransactions_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuInvPaymentAllTransactions.Click
        Dim nInv As Long = CurInv()
        If nInv <= 0 Or Not SysFunc.ScrAccess(SysVar.AR_MAINTENANCE, "WV") Then Exit Sub
        ' In TRANS mode the search lists transactions. On OK, iRetData holds the chosen one, which
        ' Val turns into a number for the detail screen.
        Dim Tr As New InvSch(nInv, "TRANS")
        If Tr.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
            Dim VP As New VPayDet(Val(SysVar.iRetData))
            VP.ShowDialog(Me)
            VP.Dispose()
        End If
        Tr.Dispose()
        ReFindInv(nInv)
    End Sub

    Private Sub mnuInvPaymentCustomerTotalOutstanding_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuInvPaymentCustomerTotalOutstanding.Click
        If lblCust_Id.Text.Trim.Length = 0 Then
            MsgBox("Invoice Displayed is not for an On-Account customer.", MsgBoxStyle.Information, "Customer Outstanding Balance")
            Exit Sub
        End If
        ' The balance is looked up live from the customer id, and the company name serves as the
        ' message title.
        MsgBox("Customer Total Outstanding Balance: " & Format(SysFunc.GetCustomerBalance(lblCust_Id.Text.Trim), "$###,###,##0.00"), _
               MsgBoxStyle.Information, lblCompany.Text)
    End Sub

    Private Sub mnuInvDeductiblePrintDeductibleInvoice_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuInvDeductiblePrintDeductibleInvoice.Click
        ' Deductible invoices print through the same path, with the same access check, as the
        ' normal invoice.
        Call mnuInvPrintInvoice_Click(sender, e)
    End Sub

#End Region

#Region " Calls into other screens "

    Private Sub mnuInvPartPO_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuInvPartPO.Click
        ' Purchase orders need parts write access but no invoice on screen. The redraw afterwards
        ' uses whatever invoice is shown.
        If Not SysFunc.ScrAccess(SysVar.PARTS_MAINTENANCE, "W") Then Exit Sub
        Dim PO As New FrmPO()
        PO.ShowDialog(Me)
        PO.Dispose()
        ReFindInv(CurInv())
    End Sub

    Private Sub mnuInvSubLet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuInvSubLet.Click
        Dim nInv As Long = CurInv()
        If nInv <= 0 Or Not SysFunc.ScrAccess(SysVar.INVOICE_MAINTENANCE, "W") Then Exit Sub
        Dim SubL As New InvSubLet(nInv)
        SubL.ShowDialog(Me)
        SubL.Dispose()
        ReFindInv(nInv)
    End Sub

    Private Sub mnuInvHours_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuInvHours.Click
        Dim nInv As Long = CurInv()
        If nInv <= 0 Or Not SysFunc.ScrAccess(SysVar.INVOICE_MAINTENANCE, "W") Then Exit Sub
        ' Hours are entered against the invoice shown, passed with the INVOICE document type.
        Dim Hrs As New DocHours(nInv, "INVOICE")
        Hrs.ShowDialog(Me)
        Hrs.Dispose()
        ReFindInv(nInv)
    End Sub

    Private Sub mnuInvAppointment_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuInvAppointment.Click
        If Not SysFunc.ScrAccess(SysVar.INVOICE_MAINTENANCE, "W") Then Exit Sub
        ' The schedule opens with the invoice's customer id and unit number. Either may be blank
        ' for a cash sale.
        Dim Sch As New FrmSched(lblCust_Id.Text.Trim, lblUnitNo.Text.Trim)
        Sch.ShowDialog(Me)
        Sch.Dispose()
        ReFindInv(CurInv())
    End Sub

    Private Sub mnuInvViewVehicleInvoiceHistory_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuInvViewVehicleInvoiceHistory.Click
        Dim nInv As Long = CurInv()
        If nInv <= 0 Or Not SysFunc.ScrAccess(SysVar.INVOICE_MAINTENANCE, "WV") Then Exit Sub
        ' In TRUCK mode the search lists the vehicle's invoices. Choosing one moves the screen to
        ' it, and Cancel redraws the current invoice.
        Dim Sch As New InvSch(nInv, "TRUCK")
        If Sch.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then nInv = SysVar.iInvoiceNum
        Sch.Dispose()
        ReFindInv(nInv)
    End Sub

#End Region

    Private Sub llEMail_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles llEMail.LinkClicked
        ' The program's own e-mail screen, sent through the e-mail defaults.
        Dim oMail As New EMail(llEMail.Text.ToString.Trim, " ", " ", "", "", "")
        ' The address comes from the link text, which LoadInvRec sets and shows only when the
        ' customer has an e-mail address.
        oMail.ShowDialog(Me)
        oMail.Dispose()
    End Sub

End Class
