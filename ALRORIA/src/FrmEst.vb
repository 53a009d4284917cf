''' <summary>
''' Shows one estimate record at a time from TEstimateTable on a read-only form and lets the user
''' page through, search, edit, print or invoice it. Every action positions the shared
''' TEstimateTable cursor first, then calls LoadEstRec, which reads whatever record the cursor is on
''' into the labels and check boxes. Edit dialogs are opened modally; after an OK result the
''' estimate is found again by its number, because the dialog may have moved the shared cursor. The
''' field cIndex carries the active index order between loads, so paging follows the order last
''' chosen in the search dialog.
''' </summary>
Public Class FrmEst
    ''' <summary>
    ''' Name of the index made active on TEstimateTable at the start of every load; it starts as
    ''' "ESTIMATE_ESTNUM" on Load, takes iRetData after a search, and is cleared on close.
    ''' </summary>
    Dim cIndex As String
    ''' <summary>
    ''' Fills the form from the current TEstimateTable record; callers must position the cursor
    ''' first, since this method only reads.
    ''' </summary>
    Private Sub LoadEstRec()
        Dim cCustNum As String = ""
        Dim cPhone As String = ""
        ' Defaults to today so the GST caption still gets a date when the estimate has no EstDate.
        Dim nDate As Date = Now.Date
        ' Only these labels and lblFleet are reset up front; when the cursor is off either end,
        ' every other control keeps the previous record's values.
        lblContact.ResetText()
        lblPhone.ResetText()
        lblCellNo.ResetText()
        lblFleet.Visible = False
        If TEstimateTable.EndOfTable = False And TEstimateTable.StartOfTable = False Then
            ' Switching the active index here fixes the order that later MoveBy calls in Next and
            ' Previous will follow.
            TEstimateTable.ActiveIndex = cIndex.ToString
            cCustNum = DBFOpen.GetStrData(TEstimateTable, "Cust_Id")
            cCustNum = cCustNum.ToString.Trim.ToUpper
            ' Customer keys are compared padded to a 20-character width, so short ids are filled
            ' out before the search.
            If cCustNum.ToString.Length < 20 Then
                cCustNum = FillInSpace(cCustNum.ToString, 20)
            End If
            ' A matching account customer supplies cell number, contact, fax and PST number; when
            ' there is none, the estimate is treated as a cash customer matched by phone.
            If TCustomerTable.Find("CUST_ID:" & PrepareStr(cCustNum.ToString), "CUSTOMER_CUSTID", False, False) = True Then
                lblCellNo.Text = ReturnPhoneFormat(DBFOpen.GetStrData(TCustomerTable, "CellNo").ToString)
                lblContact.Text = DBFOpen.GetStrData(TCustomerTable, "Contact").ToString.Trim
                lblFax.Text = ReturnPhoneFormat(DBFOpen.GetStrData(TCustomerTable, "Fax").ToString)
                lblPstNo.Text = DBFOpen.GetStrData(TCustomerTable, "PstNo").ToString.Trim
            Else
                ' Fax is cleared only on this path, since the cash-customer lookup provides no
                ' fax.
                lblFax.ResetText()
                cPhone = DBFOpen.GetStrData(TEstimateTable, "Phone").ToString
                ' A blank phone skips the cash lookup, leaving the contact label empty from the
                ' reset above.
                If cPhone.ToString.Trim.Length > 0 Then
                    If cPhone.ToString.Trim.Length < 10 Then
                        ' The phone is right-padded to ten characters to match the index key; for
                        ' example, "5551234" (7 characters) gets 3 spaces appended.
                        cPhone = cPhone.ToString.Trim & Space(10 - cPhone.ToString.Trim.Length)
                    End If
                    If TCashCustTable.Find("PHONE:" & PrepareStr(cPhone.ToString), "CASHCUST_PHONE", False, False) = True Then
                        lblContact.Text = DBFOpen.GetStrData(TCashCustTable, "Contact").ToString.Trim
                    End If
                End If
            End If
            If DBFOpen.GetBooleanData(TEstimateTable, "FLEETCUST") = True Then
                lblFleet.Visible = True
                lblFleet.Text = "FLEET CUSTOMER"
            Else
                lblFleet.Visible = False
            End If
            ' The fields below come from the estimate record itself, whichever customer branch
            ' ran.
            lblCust_Id.Text = DBFOpen.GetStrData(TEstimateTable, "Cust_Id").ToString.Trim
            lblCompany.Text = DBFOpen.GetStrData(TEstimateTable, "Company").ToString.Trim
            lblAddr1.Text = DBFOpen.GetStrData(TEstimateTable, "Addr1").ToString.Trim
            lblAddr2.Text = DBFOpen.GetStrData(TEstimateTable, "Addr2").ToString.Trim
            lblCity.Text = DBFOpen.GetStrData(TEstimateTable, "City").ToString.Trim
            lblProvince.Text = DBFOpen.GetStrData(TEstimateTable, "Province").ToString.Trim
            lblPostalCode.Text = DBFOpen.GetStrData(TEstimateTable, "PostalCode").ToString.Trim
            lblPhone.Text = ReturnPhoneFormat(DBFOpen.GetStrData(TEstimateTable, "Phone").ToString)
            ChkChgPst.Checked = DBFOpen.GetBooleanData(TEstimateTable, "ChgPst")
            ChkSupYn.Checked = DBFOpen.GetBooleanData(TEstimateTable, "SupYn")
            lblYear.Text = CStr(DBFOpen.GetInt32Data(TEstimateTable, "Year"))
            lblMake.Text = DBFOpen.GetStrData(TEstimateTable, "Make").ToString.Trim
            lblModel.Text = DBFOpen.GetStrData(TEstimateTable, "Model").ToString.Trim
            lblSixId.Text = DBFOpen.GetStrData(TEstimateTable, "SixId").ToString.Trim
            lblUnitNo.Text = DBFOpen.GetStrData(TEstimateTable, "UnitNo").ToString.Trim
            lblVeh_Id.Text = DBFOpen.GetStrData(TEstimateTable, "Veh_Id").ToString.Trim
            lblMileage.Text = CStr(DBFOpen.GetDoubleData(TEstimateTable, "Mileage"))
            lblKmMp.Text = DBFOpen.GetStrData(TEstimateTable, "KmMp").ToString.Trim
            lblRegNo.Text = DBFOpen.GetStrData(TEstimateTable, "RegNo").ToString.Trim
            lblRemarks.Text = DBFOpen.GetStrData(TEstimateTable, "Remarks").ToString.Trim
            lblPlateNo.Text = DBFOpen.GetStrData(TEstimateTable, "PlateNo").ToString.Trim
            lblClaimNo.Text = DBFOpen.GetStrData(TEstimateTable, "ClaimNo").ToString.Trim
            lblPoNum.Text = DBFOpen.GetStrData(TEstimateTable, "PoNum").ToString.Trim
            lblEstimate.Text = CStr(DBFOpen.GetInt64Data(TEstimateTable, "EstNum"))
            lblOfficerName.Text = DBFOpen.GetStrData(TEstimateTable, "OFFICERNAME").ToString.Trim
            lblBadgeNo.Text = DBFOpen.GetStrData(TEstimateTable, "BadgeNo").ToString.Trim
            ' This overwrites any PST number set from the customer record above with the
            ' estimate's own PSTNO value.
            lblPstNo.Text = DBFOpen.GetStrData(TEstimateTable, "PSTNO").ToString.Trim
            ChkRoadOfficer.Checked = DBFOpen.GetBooleanData(TEstimateTable, "RoadOfficer")
            ' Amounts use the currency mask; for example, 1234.5 shows as "$1,234.50" and 0 shows
            ' as "$0.00".
            lblParts.Text = Format(DBFOpen.GetDoubleData(TEstimateTable, "Parts"), "$###,###,##0.00")
            lblLabour.Text = Format(DBFOpen.GetDoubleData(TEstimateTable, "Labour"), "$###,###,##0.00")
            lblSubTot.Text = Format(DBFOpen.GetDoubleData(TEstimateTable, "SubTot"), "$###,###,##0.00")
            lblGst.Text = Format(DBFOpen.GetDoubleData(TEstimateTable, "Gst"), "$#,###,##0.00")
            lblPst.Text = Format(DBFOpen.GetDoubleData(TEstimateTable, "Pst"), "$#,###,##0.00")
            lblOtherTax1.Text = Format(DBFOpen.GetDoubleData(TEstimateTable, "OtherTax1"), "$#,###,##0.00")
            lblOtherTax2.Text = Format(DBFOpen.GetDoubleData(TEstimateTable, "OtherTax2"), "$#,###,##0.00")
            lblSupplies.Text = Format(DBFOpen.GetDoubleData(TEstimateTable, "Supplies"), "$#,###,##0.00")
            lblTotal.Text = Format(DBFOpen.GetDoubleData(TEstimateTable, "Total"), "$###,###,##0.00")
            ' A null date leaves only the caption prefix and keeps nDate at today.
            If TEstimateTable.Get("EstDate").IsNull Then
                lblEstDate.Text = "Estimate Date: "
            Else
                lblEstDate.Text = "Estimate Date: " & Format(TEstimateTable.Get("EstDate").Value, "MMM dd, yyyy")
                nDate = CDate(TEstimateTable.Get("EstDate").Value)
            End If
            ' Tax captions are replaced only when the configured text is non-blank; otherwise the
            ' captions already on the form stay.
            If iPstText.ToString.Trim.Length > 0 Then
                ChkChgPst.Text = "Charge " & iPstText.ToString.Trim
                lblPstNoText.Text = iPstText.ToString.Trim & " No.:"
            End If
            If iOtherTax1Text.ToString.Trim.Length > 0 Then
                lblOtherTax1Text.Text = iOtherTax1Text.ToString.Trim & ":"
            End If
            If iOtherTax2Text.ToString.Trim.Length > 0 Then
                lblOtherTax2Text.Text = iOtherTax2Text.ToString.Trim & ":"
            End If
            If iGstText.ToString.Trim.Length > 0 Then
                ' The GST caption comes from GetTaxText for the estimate's date rather than from
                ' iGstText, which only decides whether the caption is replaced.
                lblGstText.Text = GetTaxText("GST", nDate.Date).ToString.Trim & ":"
            End If
        End If
        ' Clears the locals before leaving.
        cCustNum = vbNullString
        cPhone = vbNullString
    End Sub
    Private Sub FrmEst_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        ' Forces a garbage collection each time the form becomes active.
        GC.Collect()
    End Sub
    Private Sub FrmEst_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Clearing cIndex means a reopened form starts again from the Load default.
        cIndex = vbNullString
        GC.Collect()
    End Sub
    Private Sub FrmEst_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' The form opens on the last record in estimate-number order.
        cIndex = "ESTIMATE_ESTNUM"
        TEstimateTable.ActiveIndex = cIndex.ToString
        TEstimateTable.Last()
        ' For the US setting, the Labour captions on the label, menus and toolbar button are
        ' respelled as Labor.
        If RetIsItUS() = True Then
            lblLabourCap.Text = "Labor:"
            mnuLabour.Text = "&Labor"
            mnuEditEstLabour.Text = "Estimate &Labor Detail"
            TSLabour.Text = "Labor"
            TSLabour.ToolTipText = "Estimate Labor"
        End If
        LoadEstRec()
        ' Restores the normal cursor after the initial load.
        Cursor.Current = Cursors.Default
    End Sub
    ''' <summary>
    ''' Needs a non-blank customer id on screen and write access to customer maintenance before
    ''' opening the customer editor.
    ''' </summary>
    Private Sub mnuEditCustomer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuEditCustomer.Click
        Dim nCustNum As String = ""
        nCustNum = Me.lblCust_Id.Text.ToString.Trim
        If nCustNum.ToString.Length > 0 Then
            If ScrAccess(SysVar.CUSTOMER_MAINTENANCE, "W") Then
                ' The estimate number is read from the label before the dialog opens, so the same
                ' estimate can be found again afterwards.
                Dim nEstNum As Long = Val(Me.lblEstimate.Text.ToString)
                Dim CustEd As New CustEdit(nCustNum.ToString, False, "EDIT")
                If CustEd.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                    ' The Find result is not checked; if the estimate is not found, LoadEstRec
                    ' shows whichever record the cursor is left on.
                    TEstimateTable.Find("ESTNUM:" & CStr(nEstNum), "ESTIMATE_ESTNUM", False, False)
                    LoadEstRec()
                End If
                CustEd.Dispose()
            End If
        End If
        nCustNum = vbNullString
    End Sub
    ''' <summary>
    ''' Opens the header editor in EDIT mode for the displayed estimate, then reloads it after an OK
    ''' result.
    ''' </summary>
    Private Sub mnuEditEstHeader_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuEditEstHeader.Click
        Dim iEstNum As Long = 0
        Dim cAction As String = "EDIT"
        If ScrAccess(SysVar.INVOICE_MAINTENANCE, "W") Then
            ' Val reads the leading number from the label; for example, "1042" gives 1042, and a
            ' blank label gives 0.
            iEstNum = Val(Me.lblEstimate.Text.ToString)
            Dim EstH As New EstHead(iEstNum, cAction.ToString)
            If EstH.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                TEstimateTable.Find("ESTNUM:" & CStr(iEstNum), "ESTIMATE_ESTNUM", False, False)
                LoadEstRec()
            End If
            EstH.Dispose()
        End If
        iEstNum = 0
        cAction = vbNullString
    End Sub
    ''' <summary>
    ''' Same pattern as the header edit, using the labour detail editor; the Labour menu item and
    ''' toolbar button both route here.
    ''' </summary>
    Private Sub mnuEditEstLabour_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuEditEstLabour.Click
        Dim iEstNum As Long = 0
        Dim cAction As String = "EDIT"
        If ScrAccess(SysVar.INVOICE_MAINTENANCE, "W") Then
            iEstNum = Val(Me.lblEstimate.Text.ToString)
            Dim EstLb As New EstLab(iEstNum, cAction)
            If EstLb.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                TEstimateTable.Find("ESTNUM:" & CStr(iEstNum), "ESTIMATE_ESTNUM", False, False)
                LoadEstRec()
            End If
            EstLb.Dispose()
        End If
        iEstNum = 0
        cAction = vbNullString
    End Sub
    ''' <summary>
    ''' Same pattern again, using the parts detail editor; the Parts menu item and toolbar button
    ''' route here.
    ''' </summary>
    Private Sub mnuEditEstParts_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuEditEstParts.Click
        Dim iEstNum As Long = 0
        Dim cAction As String = "EDIT"
        If ScrAccess(SysVar.INVOICE_MAINTENANCE, "W") Then
            iEstNum = Val(Me.lblEstimate.Text.ToString)
            Dim EstP As New EstPart(iEstNum, cAction.ToString)
            If EstP.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                TEstimateTable.Find("ESTNUM:" & CStr(iEstNum), "ESTIMATE_ESTNUM", False, False)
                LoadEstRec()
            End If
            EstP.Dispose()
        End If
        iEstNum = 0
        cAction = vbNullString
    End Sub
    Private Sub mnuEstimateExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuEstimateExit.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' The search dialog starts from the displayed number and current index; it needs no access
    ''' check.
    ''' </summary>
    Private Sub mnuFind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFind.Click
        Dim iEstNum As Long = 0
        iEstNum = Val(Me.lblEstimate.Text.ToString)
        Dim Estimate As New EstSch(iEstNum, cIndex.ToString)
        If Estimate.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
            ' After OK, the chosen estimate number and index name come back through iEstimateNum
            ' and iRetData.
            iEstNum = iEstimateNum
            ' The search by number uses ESTIMATE_ESTNUM; LoadEstRec then switches the active index
            ' to the new cIndex, which sets the paging order from here on.
            TEstimateTable.Find("ESTNUM:" & CStr(iEstNum), "ESTIMATE_ESTNUM", False, False)
            cIndex = iRetData.ToString
            LoadEstRec()
        End If
        Estimate.Dispose()
        iEstNum = 0
    End Sub
    Private Sub mnuLabour_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuLabour.Click
        Call mnuEditEstLabour_Click(sender, e)
    End Sub
    ''' <summary>
    ''' Needs write access to invoice maintenance; EstHead gets 0 and "ADD", and the new estimate's
    ''' number is read from iEstimateNum after OK.
    ''' </summary>
    Private Sub mnuNewEstimate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuNewEstimate.Click
        If ScrAccess(SysVar.INVOICE_MAINTENANCE, "W") Then
            Dim EstNew As New EstHead(0, "ADD")
            If EstNew.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                TEstimateTable.Find("ESTNUM:" & CStr(iEstimateNum), "ESTIMATE_ESTNUM", False, False)
                LoadEstRec()
            End If
            EstNew.Dispose()
        End If
    End Sub
    ''' <summary>
    ''' Stepping past the end is undone, so Next on the last record stays on it.
    ''' </summary>
    Private Sub mnuNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuNext.Click
        TEstimateTable.MoveBy(1)
        If TEstimateTable.EndOfTable = True Then
            TEstimateTable.MoveBy(-1)
        End If
        LoadEstRec()
    End Sub
    Private Sub mnuParts_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuParts.Click
        Call mnuEditEstParts_Click(sender, e)
    End Sub
    ''' <summary>
    ''' Stepping before the start snaps back to the first record, so Previous on the first record
    ''' stays on it.
    ''' </summary>
    Private Sub mnuPrevious_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPrevious.Click
        TEstimateTable.MoveBy(-1)
        If TEstimateTable.StartOfTable = True Then
            TEstimateTable.First()
        End If
        LoadEstRec()
    End Sub
    ''' <summary>
    ''' Printing needs "WV" access; the form is not reloaded afterwards.
    ''' </summary>
    Private Sub mnuPrintEstimate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPrintEstimate.Click
        Dim iEstNum As Long = 0
        If ScrAccess(SysVar.INVOICE_MAINTENANCE, "WV") = True Then
            Cursor.Current = Cursors.WaitCursor
            iEstNum = Val(Me.lblEstimate.Text.ToString)
            Dim PrntEst As New PrEst(iEstNum)
            PrntEst.ShowDialog(Me)
            PrntEst.Dispose()
            Cursor.Current = Cursors.Default
        End If
        iEstNum = 0
    End Sub
    ''' <summary>
    ''' Creates a new invoice from the displayed estimate after the user confirms; nothing happens
    ''' if the estimate can't be found again.
    ''' </summary>
    Private Sub mnuInvoiceEstimate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuInvoiceEstimate.Click
        Dim nEstNum As Long = 0
        If ScrAccess(SysVar.INVOICE_MAINTENANCE, "WV") = True Then
            Cursor.Current = Cursors.WaitCursor
            nEstNum = Val(Me.lblEstimate.Text.ToString)
            If TEstimateTable.Find("ESTNUM:" & CStr(nEstNum), "ESTIMATE_ESTNUM", False, False) = True Then
                ' A positive Invoice field means an invoice already exists, and the user must
                ' agree before a second one is made.
                If DBFOpen.GetInt64Data(TEstimateTable, "Invoice") > 0 Then
                    If MsgBox("Estimate already Invoiced!  Invoice Number: " & CStr(DBFOpen.GetInt64Data(TEstimateTable, "Invoice")) & ".  Create Another Invoice from Estimate Data?", MsgBoxStyle.YesNo, "Invoice Estimate") = MsgBoxResult.No Then
                        Exit Sub
                    End If
                Else
                    ' Answering No on either prompt exits before the cursor is set back to the
                    ' default.
                    If MsgBox("Invoice Displayed Estimate?", MsgBoxStyle.YesNo, "Create New Invoice From Estimate Displayed") = MsgBoxResult.No Then Exit Sub
                End If
                Dim LoadStatus As New frmStatus
                LoadStatus.Show("Creating New Invoice from Estimate. Please Wait...")
                Dim nInvoice As Long = 0
                ' The status window stays up while EstimateToInvoice runs and is disposed as soon
                ' as it returns.
                nInvoice = EstToInv.EstimateToInvoice(nEstNum)
                LoadStatus.Dispose()
                ' Only a positive invoice number is reported; zero or a negative result gives no
                ' message.
                If nInvoice > 0 Then
                    MsgBox("Invoice Number Created From Estimate Displayed: " & CStr(nInvoice), MsgBoxStyle.OkOnly, "Estimate Transfer to Invoice Complete")
                End If
                nInvoice = 0
            End If
            Cursor.Current = Cursors.Default
        End If
        nEstNum = 0
    End Sub
    ''' <summary>
    ''' Dispatches toolbar clicks by the item's name in upper case to the matching menu handler;
    ''' names not listed here are ignored.
    ''' </summary>
    Private Sub TSEstimate_ItemClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles TSEstimate.ItemClicked
        Dim cClickItem As String = e.ClickedItem.Name.ToString.Trim.ToUpper
        Select Case cClickItem
            Case "TSEXIT"
                Call mnuEstimateExit_Click(sender, e)
            Case "TSPRINT"
                Call mnuPrintEstimate_Click(sender, e)
            Case "TSFIND"
                Call mnuFind_Click(sender, e)
            Case "TSNEW"
                Call mnuNewEstimate_Click(sender, e)
            Case "TSPARTS"
                Call mnuEditEstParts_Click(sender, e)
            Case "TSLABOUR"
                Call mnuEditEstLabour_Click(sender, e)
            Case "TSNEXT"
                Call mnuNext_Click(sender, e)
            Case "TSPREVIOUS"
                Call mnuPrevious_Click(sender, e)
        End Select
    End Sub
End Class
