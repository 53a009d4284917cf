' Shows one work order read-only and masks its money amounts when a setting says to. LoadWORec
' reads the current row of the shared work-order table, first switching it to the index named by
' cIndex. It fills the form's labels and check boxes from that row. It then looks up contact
' details in the customer or cash-customer table and a confirmation number in the decal inventory
' table. It calls StarDollars last, so the masking overwrites the amounts it has just formatted.
' FormClosing clears cIndex and nStartWO.
Partial Public Class FrmWO
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Replaces all nine amount labels with asterisks when SysFunc.ShowDollarsinWO is false and
    ''' changes nothing when it is true, so it only has an effect when called after the amounts are
    ''' written.
    ''' </summary>
    Private Sub StarDollars()
        If Not SysFunc.ShowDollarsinWO Then
            lblParts.Text = "*********"
            lblLabour.Text = "*********"
            lblSupplies.Text = "*********"
            lblSubTot.Text = "*********"
            lblGst.Text = "*********"
            lblPst.Text = "*********"
            lblOtherTax1.Text = "*********"
            lblOtherTax2.Text = "*********"
            lblTotal.Text = "*********"
        End If
    End Sub

    Private Sub LoadWORec()
        Dim strCust_Id, strPhone As String, dateToday As Date

        strCust_Id = ""
        strPhone = ""
        ' The GST label text is looked up by date; it starts as today and is replaced by the order
        ' date further down when the row has one.
        dateToday = Now.Date

        ' These are cleared first so that a customer missing from the customer or cash customer
        ' table does not leave the previous order's contact, phone, fax, e-mail, fleet or balance
        ' showing.
        llEMail.Visible = False
        lblContact.ResetText()
        lblPhone.ResetText()
        lblCellNo.ResetText()
        lblFax.ResetText()
        lblFleet.Visible = False
        lblCustBal.Visible = False
        lblChg.Text = "Updated By:"
        ' This sets the tax captions even when no row is current; after a row loads they are set
        ' again, with the GST caption then using the order's date.
        If SysVar.iGstText.ToString.Trim.Length > 0 Then lblGstText.Text = SysFunc.GetTaxText("GST", dateToday.Date).ToString.Trim() + ":"
        If SysVar.iPstText.ToString.Trim.Length > 0 Then
            ChkChgPst.Text = "Charge " + SysVar.iPstText.ToString.Trim()
            lblPstNoText.Text = SysVar.iPstText.ToString.Trim() + " No.:"
            lblPstText.Text = SysVar.iPstText.ToString.Trim() + ":"
        End If
        If SysVar.iOtherTax1Text.ToString.Trim.Length > 0 Then lblOtherTax1Text.Text = SysVar.iOtherTax1Text.ToString.Trim() + ":"
        If SysVar.iOtherTax2Text.ToString.Trim.Length > 0 Then lblOtherTax2Text.Text = SysVar.iOtherTax2Text.ToString.Trim() + ":"
        ' Stays 0 when the table is before the first or past the last row, so other code can tell
        ' that no order is loaded.
        nOrderNum = 0
        If SysVar.TWOrderTable.EndOfTable Or SysVar.TWOrderTable.StartOfTable Then
            lblOrderNum.ResetText()
        Else
            ' The active index is set to cIndex before any field is read from the row.
            SysVar.TWOrderTable.ActiveIndex = cIndex.ToString()
            nOrderNum = DBFOpen.GetInt64Data(SysVar.TWOrderTable, "OrderNum")
            strCust_Id = DBFOpen.GetStrData(SysVar.TWOrderTable, "Cust_Id").ToString.Trim.ToUpper
            ' The upper-cased ID is padded to 20 characters before the keyed search, so "abc" is
            ' searched as "ABC" followed by 17 fill characters.
            If strCust_Id.ToString.Length < 20 Then strCust_Id = SysFunc.FillInSpace(strCust_Id.ToString(), 20)
            If (SysVar.TCustomerTable.Find("CUST_ID:" + SysFunc.PrepareStr(strCust_Id.ToString), "CUSTOMER_CUSTID", False, False)) Then
                lblCellNo.Text = SysFunc.ReturnPhoneFormat(DBFOpen.GetStrData(SysVar.TCustomerTable, "CellNo").ToString)
                lblContact.Text = DBFOpen.GetStrData(SysVar.TCustomerTable, "Contact").ToString.Trim
                lblFax.Text = SysFunc.ReturnPhoneFormat(DBFOpen.GetStrData(SysVar.TCustomerTable, "Fax").ToString)
                If DBFOpen.GetStrData(SysVar.TCustomerTable, "EMail").ToString.Trim.Length > 0 Then
                    llEMail.Visible = True
                    llEMail.Text = DBFOpen.GetStrData(SysVar.TCustomerTable, "EMail").ToString.Trim
                End If
                ' Only a positive balance is shown; a zero or negative balance leaves the label
                ' hidden, as set at the top.
                If DBFOpen.GetDoubleData(SysVar.TCustomerTable, "Balance") > 0.0 Then
                    lblCustBal.Visible = True
                    lblCustBal.Text = "Customer Outstanding Balance: " + Format(DBFOpen.GetDoubleData(SysVar.TCustomerTable, "Balance"), "$###,###,##0.00")
                End If
            Else
                ' Used only when no customer row matched the order's Cust_Id; then only the
                ' contact name comes from the cash-customer table, looked up by the order's phone.
                strPhone = DBFOpen.GetStrData(SysVar.TWOrderTable, "Phone").ToString()
                If strPhone.ToString.Trim.Length > 0 Then
                    ' Only a phone whose trimmed length is under 10 is padded, to 14 characters,
                    ' so a 7-digit number is padded while a 10-digit one is searched as stored.
                    If strPhone.ToString.Trim.Length < 10 Then strPhone = SysFunc.FillInSpace(strPhone.ToString(), 14)
                    If (SysVar.TCashCustTable.Find("PHONE:" + SysFunc.PrepareStr(strPhone.ToString), "CASHCUST_PHONE", False, False)) Then
                        lblContact.Text = DBFOpen.GetStrData(SysVar.TCashCustTable, "Contact").ToString.Trim
                    End If
                End If
            End If
            ' The label shows the order's own trimmed Cust_Id, not the padded, upper-cased copy
            ' used for the search.
            lblCust_Id.Text = DBFOpen.GetStrData(SysVar.TWOrderTable, "Cust_Id").ToString.Trim
            lblCompany.Text = DBFOpen.GetStrData(SysVar.TWOrderTable, "Company").ToString.Trim
            lblAddr1.Text = DBFOpen.GetStrData(SysVar.TWOrderTable, "Addr1").ToString.Trim
            lblAddr2.Text = DBFOpen.GetStrData(SysVar.TWOrderTable, "Addr2").ToString.Trim
            lblCity.Text = DBFOpen.GetStrData(SysVar.TWOrderTable, "City").ToString.Trim
            lblProvince.Text = DBFOpen.GetStrData(SysVar.TWOrderTable, "Province").ToString.Trim
            lblPostalCode.Text = DBFOpen.GetStrData(SysVar.TWOrderTable, "PostalCode").ToString.Trim
            lblPhone.Text = SysFunc.ReturnPhoneFormat(DBFOpen.GetStrData(SysVar.TWOrderTable, "Phone").ToString)
            ChkAcct.Checked = DBFOpen.GetBooleanData(SysVar.TWOrderTable, "Acct")
            ChkChgPst.Checked = DBFOpen.GetBooleanData(SysVar.TWOrderTable, "ChgPst")
            ChkSupYn.Checked = DBFOpen.GetBooleanData(SysVar.TWOrderTable, "SupYn")
            ' Builds the caption as "Updated By:", two spaces, the user ID, then two spaces and
            ' the change date and time; either part is skipped when blank or null.
            If DBFOpen.GetStrData(SysVar.TWOrderTable, "UserId").ToString.Trim.Length > 0 Then lblChg.Text = lblChg.Text.ToString.Trim() + "  " + DBFOpen.GetStrData(SysVar.TWOrderTable, "UserId").ToString.Trim
            If Not SysVar.TWOrderTable.Get("ChgDate").IsNull Then lblChg.Text = lblChg.Text.ToString.Trim() + "  " + Format(SysVar.TWOrderTable.Get("ChgDate").Value, "MMM dd,yyyy hh:mm:ss tt")
            If DBFOpen.GetBooleanData(SysVar.TWOrderTable, "FLEETCUST") Then
                lblFleet.Visible = True
                lblFleet.Text = "FLEET CUSTOMER"
            Else
                lblFleet.Visible = False
            End If
            lblYear.Text = DBFOpen.GetInt32Data(SysVar.TWOrderTable, "Year")
            lblOrderNum.Text = DBFOpen.GetInt64Data(SysVar.TWOrderTable, "OrderNum")
            nOrderNum = DBFOpen.GetInt64Data(SysVar.TWOrderTable, "OrderNum")
            lblDecal.Text = DBFOpen.GetStrData(SysVar.TWOrderTable, "Decal").ToString.Trim
            ' Cleared first so that a decal with no match in the decal inventory table leaves no
            ' confirmation from the previous order.
            lblConf.ResetText()
            Dim strDecal As String
            strDecal = ""
            strDecal = DBFOpen.GetStrData(SysVar.TWOrderTable, "Decal").ToString.Trim
            If strDecal.ToString.Trim.Length > 0 Then
                ' Decals are padded to 15 characters for the DECINV_DECAL search, the same way
                ' customer IDs are padded to 20.
                If strDecal.ToString.Length < 15 Then strDecal = SysFunc.FillInSpace(strDecal.ToString(), 15)
                If (SysVar.TDecInvTable.Find("DECAL:" + SysFunc.PrepareStr(strDecal.ToString), "DECINV_DECAL", False, False)) Then
                    lblConf.Text = DBFOpen.GetStrData(SysVar.TDecInvTable, "CONFIRMATION").ToString.Trim
                End If
            End If
            strDecal = Nothing
            lblModel.Text = DBFOpen.GetStrData(SysVar.TWOrderTable, "MODEL").ToString.Trim
            lblSixId.Text = DBFOpen.GetStrData(SysVar.TWOrderTable, "SIXID").ToString.Trim
            lblMake.Text = DBFOpen.GetStrData(SysVar.TWOrderTable, "Make").ToString.Trim
            lblUnitNo.Text = DBFOpen.GetStrData(SysVar.TWOrderTable, "UnitNo").ToString.Trim
            lblVeh_Id.Text = DBFOpen.GetStrData(SysVar.TWOrderTable, "Veh_Id").ToString.Trim
            lblMileage.Text = DBFOpen.GetDoubleData(SysVar.TWOrderTable, "Mileage")
            lblKmMp.Text = DBFOpen.GetStrData(SysVar.TWOrderTable, "KmMp").ToString.Trim
            lblPoNum.Text = DBFOpen.GetStrData(SysVar.TWOrderTable, "PoNum").ToString.Trim
            lblRegNo.Text = DBFOpen.GetStrData(SysVar.TWOrderTable, "RegNo").ToString.Trim
            lblEngineSerial.Text = DBFOpen.GetStrData(SysVar.TWOrderTable, "EngineSerial").ToString.Trim
            lblRemarks.Text = DBFOpen.GetStrData(SysVar.TWOrderTable, "Remarks").ToString.Trim
            lblMech.Text = DBFOpen.GetStrData(SysVar.TWOrderTable, "Mech").ToString.Trim
            lblBodyStyle.Text = DBFOpen.GetStrData(SysVar.TWOrderTable, "BodyStyle").ToString.Trim
            lblPlateNo.Text = DBFOpen.GetStrData(SysVar.TWOrderTable, "PlateNo").ToString.Trim
            lblCustRef.Text = DBFOpen.GetStrData(SysVar.TWOrderTable, "CustRef").ToString.Trim
            lblPstNo.Text = DBFOpen.GetStrData(SysVar.TWOrderTable, "PstNo").ToString.Trim
            lblGlCode.Text = DBFOpen.GetStrData(SysVar.TWOrderTable, "GLCode").ToString.Trim
            lblCostCenter.Text = DBFOpen.GetStrData(SysVar.TWOrderTable, "CostCenter").ToString.Trim
            If SysVar.TWOrderTable.Get("MVDate").IsNull Then
                lblMVDate.ResetText()
            Else
                lblMVDate.Text = Format(SysVar.TWOrderTable.Get("MvDate").Value, "MMM dd, yyyy")
            End If
            If SysVar.TWOrderTable.Get("PickupDate").IsNull Then
                lblPickUpDate.ResetText()
            Else
                lblPickUpDate.Text = Format(SysVar.TWOrderTable.Get("PickUpDate").Value, "MMM dd, yyyy  hh:mm tt")
            End If
            lblHours.Text = DBFOpen.GetDoubleData(SysVar.TWOrderTable, "Hours")
            ' Any invoice number above 0 marks the order INVOICED; 0 shows OPEN, and the next
            ' label then shows 0.
            lblInvoiced.Text = IIf(DBFOpen.GetInt64Data(SysVar.TWOrderTable, "Invoice") > 0, "INVOICED", "OPEN")
            lblInvoice.Text = DBFOpen.GetInt64Data(SysVar.TWOrderTable, "Invoice")
            ' The pattern gives a dollar sign, thousands separators and two decimals, so 1234.5
            ' shows as "$1,234.50" and 0 as "$0.00".
            lblParts.Text = Format(DBFOpen.GetDoubleData(SysVar.TWOrderTable, "Parts"), "$###,###,##0.00")
            lblLabour.Text = Format(DBFOpen.GetDoubleData(SysVar.TWOrderTable, "Labour"), "$###,###,##0.00")
            lblSupplies.Text = Format(DBFOpen.GetDoubleData(SysVar.TWOrderTable, "Supplies"), "$###,###,##0.00")
            lblSubTot.Text = Format(DBFOpen.GetDoubleData(SysVar.TWOrderTable, "SubTot"), "$###,###,##0.00")
            lblGst.Text = Format(DBFOpen.GetDoubleData(SysVar.TWOrderTable, "Gst"), "$#,###,##0.00")
            lblPst.Text = Format(DBFOpen.GetDoubleData(SysVar.TWOrderTable, "Pst"), "$#,###,##0.00")
            lblOtherTax1.Text = Format(DBFOpen.GetDoubleData(SysVar.TWOrderTable, "OtherTax1"), "$#,###,##0.00")
            lblOtherTax2.Text = Format(DBFOpen.GetDoubleData(SysVar.TWOrderTable, "OtherTax2"), "$#,###,##0.00")
            lblTotal.Text = Format(DBFOpen.GetDoubleData(SysVar.TWOrderTable, "Total"), "$###,###,##0.00")
            ' With no order date, the caption keeps only its prefix and dateToday stays as today
            ' for the GST caption below.
            If SysVar.TWOrderTable.Get("OrdDate").IsNull Then
                lblOrdDate.Text = "Work Order Date: "
            Else
                lblOrdDate.Text = "Work Order Date: " + Format(SysVar.TWOrderTable.Get("OrdDate").Value, "MMM dd, yyyy")
                dateToday = SysVar.TWOrderTable.Get("OrdDate").Value
            End If
            ' The GST caption is set again here so that it uses the date of the order, not today's
            ' date; the PST, other-tax and check-box captions come from the same settings as
            ' before.
            If SysVar.iGstText.ToString.Trim.Length > 0 Then lblGstText.Text = SysFunc.GetTaxText("GST", dateToday.Date).ToString.Trim() + ":"
            If SysVar.iPstText.ToString.Trim.Length > 0 Then
                ChkChgPst.Text = "Charge " + SysVar.iPstText.ToString.Trim()
                lblPstNoText.Text = SysVar.iPstText.ToString.Trim() + " No.:"
            End If
            If SysVar.iOtherTax1Text.ToString.Trim.Length > 0 Then lblOtherTax1Text.Text = SysVar.iOtherTax1Text.ToString.Trim() + ":"
            If SysVar.iOtherTax2Text.ToString.Trim.Length > 0 Then lblOtherTax2Text.Text = SysVar.iOtherTax2Text.ToString.Trim() + ":"
        End If
        ' Called after every amount label is filled and also when no row is current, so the
        ' masking holds in both cases.
        Call StarDollars()
        strCust_Id = Nothing
        strPhone = Nothing
        dateToday = Nothing
    End Sub

    Private Sub FrmWO_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        ' Processes the pending window messages each time the form becomes active.
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Resets cIndex and nStartWO when the form closes, so the next use of the form starts from
    ''' these reset values, and then forces a garbage collection.
    ''' </summary>
    Private Sub FrmWO_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        cIndex = Nothing
        nStartWO = 0
        GC.Collect()
    End Sub
End Class
