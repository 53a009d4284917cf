''' <summary>
''' Creates invoice and work-order part lines from the parts linked to a labour code, turns an
''' estimate into a new invoice, and recomputes the totals on invoice and work-order headers.
''' LabourPartToInvWo walks the labour-part rows for one labour code and skips any part already on
''' the target document. It prices each remaining part through PartToInvoicePart or PartToWOPart,
''' then calls PostInvTots or PostWOTots once if anything was added. EstimateToInvoice posts a new
''' invoice header, then TrLabour and TrParts copy the estimate's lines, and PostInvTots totals
''' them. Every routine works through the shared table cursors in SysVar, so each Find or Next moves
''' a current row that later reads in the same or a calling routine depend on. Part lines reduce
''' stock through UpdatePartsRec.
''' </summary>
Module EstToInv

    ''' <summary>
    ''' Returns True only when at least one part line was inserted. nW is an invoice number when
    ''' cWhich is exactly "INVOICE"; any other cWhich value treats nW as a work-order number and
    ''' writes to the work-order tables. It returns False when the labour code has no labour-part
    ''' rows or every linked part is already on the document.
    ''' </summary>
    Public Function LabourPartToInvWo(ByVal nW As Long, ByVal cLabNo As String, ByVal cWhich As String) As Boolean
        Dim cPartNo As String
        Dim lAdd As Boolean
        Dim lFound As Boolean
        lFound = False
        lAdd = False
        cPartNo = ""
        cLabNo = cLabNo.ToString.Trim
        ' The code is trimmed and then passed through FillInSpace to width 20 before building the
        ' LABNO key for Find. The loop below compares trimmed values, so padding only affects the
        ' lookup.
        cLabNo = SysFunc.FillInSpace(cLabNo.ToString, 20)
        ' Setting the index makes Next walk rows in LabNo order, so all rows for this code are
        ' contiguous after Find and the loop can stop at the first different LabNo.
        SysVar.TLabPartTable.ActiveIndex = "LABPART_LABNO"
        If SysVar.TLabPartTable.Find("LABNO:" & SysFunc.PrepareStr(cLabNo.ToString), "LABPART_LABNO", False, False) = True Then
            ' The loop stops at the first row whose trimmed LabNo differs or at end of table. If a
            ' labour code has no rows, Find fails and nothing is added.
            Do While DBFOpen.GetStrData(SysVar.TLabPartTable, "LabNo").ToString.Trim = cLabNo.ToString.Trim And Not SysVar.TLabPartTable.EndOfTable
                cPartNo = DBFOpen.GetStrData(SysVar.TLabPartTable, "PartNo").ToString.Trim
                ' lFound is set again for each labour-part row, so one duplicate part only skips
                ' itself. The scan below clears it when the same trimmed part number is already on
                ' the document.
                lFound = True
                If cWhich = "INVOICE" Then
                    SysVar.TInvPartTable.ActiveIndex = "INVPART_INVOICE"
                    ' This scans every part line of the invoice and stops at the first one with a
                    ' matching trimmed PartNo. It moves the TInvPartTable cursor, but the next
                    ' labour-part row repeats the Find, so the cursor position is not carried
                    ' between parts.
                    If SysVar.TInvPartTable.Find("INVOICE:" & nW, "INVPART_INVOICE", False, False) = True Then
                        Do While DBFOpen.GetInt64Data(SysVar.TInvPartTable, "Invoice") = nW And Not SysVar.TInvPartTable.EndOfTable
                            If DBFOpen.GetStrData(SysVar.TInvPartTable, "PartNo").ToString.Trim = cPartNo.ToString.Trim Then
                                lFound = False
                                Exit Do
                            End If
                            SysVar.TInvPartTable.Next()
                        Loop


                    End If

                    If lFound Then
                        lAdd = True
                        ' PriceIncluded becomes lZero. When it is True, the part is added with
                        ' zero amounts because its price is covered by the labour. The arguments
                        ' are read from the current labour-part row before the call, and the call
                        ' does not move TLabPartTable, so the Next below still continues the same
                        ' walk.
                        PartToInvoicePart(DBFOpen.GetBooleanData(SysVar.TLabPartTable, "PriceIncluded"), nW, cPartNo.ToString, cLabNo.ToString, DBFOpen.GetInt64Data(SysVar.TLabPartTable, "Qty"))
                    End If
                Else
                    SysVar.TWOPartTable.ActiveIndex = "WOPART_ORDERNUM"
                    ' This is the work-order version of the duplicate scan: it compares trimmed
                    ' PartNo values across all part lines of order nW and stops at the first
                    ' match.
                    If SysVar.TWOPartTable.Find("ORDERNUM:" & nW, "WOPART_ORDERNUM", False, False) = True Then
                        Do While DBFOpen.GetInt64Data(SysVar.TWOPartTable, "OrderNum") = nW And Not SysVar.TWOPartTable.EndOfTable
                            If DBFOpen.GetStrData(SysVar.TWOPartTable, "PartNo").ToString.Trim = cPartNo.ToString.Trim Then
                                lFound = False
                                Exit Do
                            End If
                            SysVar.TWOPartTable.Next()
                        Loop


                    End If

                    If lFound Then
                        lAdd = True
                        ' It uses the same lZero and quantity rules as the invoice branch, but
                        ' goes through PartToWOPart into the work-order part table.
                        PartToWOPart(DBFOpen.GetBooleanData(SysVar.TLabPartTable, "PriceIncluded"), nW, cPartNo.ToString, cLabNo.ToString, DBFOpen.GetInt64Data(SysVar.TLabPartTable, "Qty"))
                    End If
                End If
                ' The cursor advances after the part is handled. Inserts into the invoice or
                ' work-order part tables do not disturb this table's position.
                SysVar.TLabPartTable.Next()
            Loop
        End If
        lFound = False
        cPartNo = Nothing
        ' Header totals are recomputed only once, after all inserts, and only when something
        ' changed. A labour code whose parts were all already present leaves the header untouched.
        If lAdd Then
            If cWhich = "INVOICE" Then
                PostInvTots(nW)
            Else
                PostWOTots(nW)
            End If
        End If
        Return lAdd
    End Function
    ''' <summary>
    ''' Prices one part for an invoice and inserts an invoice part line, then reduces stock. Nothing
    ''' happens if the part number is not in the parts table or the invoice does not exist. When
    ''' lZero is True, every amount is computed and then zeroed before the write. Cost, quantity,
    ''' tax flags and rates are still stored, and stock is still reduced.
    ''' </summary>
    Friend Sub PartToInvoicePart(ByVal lZero As Boolean, ByVal nInvoice As Long, ByVal cPartNo As String, ByVal cLabNo As String, ByVal nQty As Long)
        Dim nInvpartNum As Long
        Dim cPriceList As String
        Dim cCustId As String
        Dim dInvDate As Date
        Dim lFleetCust As Boolean
        Dim lFleetGst As Boolean
        Dim lFleetPst As Boolean
        Dim lChgPst As Boolean
        Dim nDisPPer As Double
        Dim nPartDisc As Double
        Dim nPartPrice As Double
        Dim nPartEach As Double
        Dim nPartPst As Double
        Dim nPartGst As Double
        Dim nPartOtherTax1 As Double
        Dim nPartOtherTax2 As Double
        Dim nPartCost As Double
        Dim nPartLineTot As Double
        Dim nPstPercen As Double
        Dim nGstPercen As Double
        Dim nPartPstAmt As Double
        Dim dBaseAmount As Double
        Dim lChgPstPart As Boolean
        Dim lChgGstPart As Boolean
        Dim lChgOtherTax1 As Boolean
        Dim lChgOtherTax2 As Boolean
        Dim nOtherTaxAmt1 As Double
        Dim nOtherTaxAmt2 As Double
        Dim nPartTotal As Double

        cPartNo = cPartNo.ToString.Trim
        cPartNo = SysFunc.FillInSpace(cPartNo.ToString, 20)
        ' Find leaves TPartsTable on this part. Every later read of prices, tax flags, cost and
        ' Descript comes from this current row, so the table must not be repositioned before the
        ' insert.
        If SysVar.TPartsTable.Find("PARTNO:" & SysFunc.PrepareStr(cPartNo.ToString), "PARTS_PARTNO", False, False) Then
            nInvpartNum = 0
            ' These are the defaults when the invoice has no date or its customer is not found:
            ' price list "PRICE 1", today's date, GST charged, PST not charged, and no discount.
            cPriceList = "PRICE 1"
            cCustId = ""
            dInvDate = Now.Date
            lFleetCust = False
            lFleetGst = False
            lFleetPst = False
            lChgPst = False
            nDisPPer = 0.0
            nPartDisc = 0.0
            nPartPrice = 0.0
            nPartEach = 0.0
            nPartPst = 0.0
            nPartGst = 0.0
            nPartOtherTax1 = 0.0
            nPartOtherTax2 = 0.0
            nPartCost = 0.0
            nPartLineTot = 0.0
            nPstPercen = 0.0
            nGstPercen = 0.0
            nPartPstAmt = 0.0
            dBaseAmount = 0.0
            lChgPstPart = False
            lChgGstPart = True
            lChgOtherTax1 = False
            lChgOtherTax2 = False
            nOtherTaxAmt1 = 0.0
            nOtherTaxAmt2 = 0.0
            nPartTotal = 0.0
            ' Without a matching invoice header, no line is written and stock is not touched, even
            ' though the part was found.
            If SysVar.TInvoiceTable.Find("INVOICE:" & nInvoice, "INVOICE_INVOICE", False, False) Then
                If Not SysVar.TInvoiceTable.Get("InvDate").IsNull Then dInvDate = SysVar.TInvoiceTable.Get("InvDate").Value
                'check to see if the purchase is discountable
                nDisPPer = DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "DisPPer")
                ' The discount is accepted either as a fraction or as a whole percent. A stored 10
                ' becomes 0.10, while 0.5 is kept and means 50 percent. A stored 1 becomes 0.01.
                If nDisPPer >= 1 Then nDisPPer = nDisPPer / 100
                lChgPst = DBFOpen.GetBooleanData(SysVar.TInvoiceTable, "ChgPst")
                cCustId = DBFOpen.GetStrData(SysVar.TInvoiceTable, "Cust_Id").ToString.Trim
                cCustId = SysFunc.FillInSpace(cCustId.ToString, 20)
                ' The customer record supplies fleet status, fleet tax flags and the price list.
                ' If the customer id is blank or unknown, the defaults set above stay in force.
                If SysVar.TCustomerTable.Find("CUST_ID:" & SysFunc.PrepareStr(cCustId.ToString), "CUSTOMER_CUSTID", False, False) Then
                    lFleetCust = DBFOpen.GetBooleanData(SysVar.TCustomerTable, "FleetCust")
                    If lFleetCust Then
                        lFleetGst = DBFOpen.GetBooleanData(SysVar.TCustomerTable, "FLEETGST")
                        lFleetPst = DBFOpen.GetBooleanData(SysVar.TCustomerTable, "FLEETPST")
                    End If
                    cPriceList = DBFOpen.GetStrData(SysVar.TCustomerTable, "SetPrice").ToString.Trim
                End If
                ' PST on the part starts as charged only when both the part is flagged for PST and
                ' the invoice header has ChgPst set.
                If DBFOpen.GetBooleanData(SysVar.TPartsTable, "ChgPst") And lChgPst Then lChgPstPart = True
                If DBFOpen.GetBooleanData(SysVar.TPartsTable, "ChgOtherTax1") Then lChgOtherTax1 = True
                If DBFOpen.GetBooleanData(SysVar.TPartsTable, "ChgOtherTax2") Then lChgOtherTax2 = True
                nPartCost = DBFOpen.GetDoubleData(SysVar.TPartsTable, "Cost")
                ' Fleet customers always get FleetPrice, whatever their SetPrice is. Their fleet
                ' GST and PST flags replace the computed flags unless OVERRIDETAX is set on the
                ' current row of TLabourTable, as the caller left it.
                If lFleetCust Then
                    nPartEach = DBFOpen.GetDoubleData(SysVar.TPartsTable, "FleetPrice")
                    If Not DBFOpen.GetBooleanData(SysVar.TLabourTable, "OVERRIDETAX") Then
                        lChgPstPart = lFleetPst
                        lChgGstPart = lFleetGst
                    End If

                Else
                    nPartEach = DBFOpen.GetDoubleData(SysVar.TPartsTable, "Price")
                    ' The price-list match is exact on the trimmed SetPrice text. Any value other
                    ' than "PRICE 2" or "PRICE 3" keeps the standard Price column.
                    If cPriceList = "PRICE 2" Then nPartEach = DBFOpen.GetDoubleData(SysVar.TPartsTable, "Price2")
                    If cPriceList = "PRICE 3" Then nPartEach = DBFOpen.GetDoubleData(SysVar.TPartsTable, "Price3")
                End If

                ' A part with OVERRIDETAX set has the last word. Its own four tax flags replace
                ' anything derived from the invoice ChgPst, the customer, or the fleet settings.
                If DBFOpen.GetBooleanData(SysVar.TPartsTable, "OVERRIDETAX") Then
                    lChgPstPart = DBFOpen.GetBooleanData(SysVar.TPartsTable, "ChgPst")
                    lChgGstPart = DBFOpen.GetBooleanData(SysVar.TPartsTable, "ChgGst")
                    lChgOtherTax1 = DBFOpen.GetBooleanData(SysVar.TPartsTable, "ChgOtherTax1")
                    lChgOtherTax2 = DBFOpen.GetBooleanData(SysVar.TPartsTable, "ChgOtherTax2")

                End If
                ' The line total is quantity times unit price, rounded to cents. Math.Round
                ' defaults to round-half-to-even. For example, 3 × 12.50 gives 37.50, and that
                ' undiscounted figure is what gets stored as Price.
                nPartLineTot = System.Math.Round(nQty * nPartEach, 2)
                nPartPrice = nPartLineTot
                ' dBaseAmount is the PST base. It gets the same discount as nPartLineTot, while
                ' nPartPrice keeps the undiscounted amount.
                dBaseAmount = nPartLineTot


                'DISCOUNT PART PRICE IF NEEDED
                If SysFunc.GetDiscountSettings("PARTS") = True Then
                    'check for a discount percentage
                    If nDisPPer > 0 Then
                        ' With a 10 percent discount on 37.50, nPartDisc is 3.75 and the PST base
                        ' drops to 33.75. The discount applies only when the PARTS discount
                        ' setting is on and the rate is positive.
                        nPartDisc = nPartLineTot * nDisPPer
                        dBaseAmount = dBaseAmount - (dBaseAmount * nDisPPer)
                    End If
                End If
                ' From here on, nPartLineTot is the discounted amount, and it drives the other
                ' taxes and GST. In the example it is 33.75.
                nPartLineTot = nPartLineTot - nPartDisc

                If lChgOtherTax1 = True Then
                    ' CalcOtherTax receives both the discounted line total and the quantity, so a
                    ' tax can be either value-based or per-unit.
                    nOtherTaxAmt1 = SysFunc.CalcOtherTax("TAX1", nPartLineTot, nQty)

                End If
                If lChgOtherTax2 = True Then
                    nOtherTaxAmt2 = SysFunc.CalcOtherTax("TAX2", nPartLineTot, nQty)
                End If
                ' GST is taken on the discounted line and, when the matching ChgTaxOnEHF setting
                ' is on, also on each other-tax amount. At a rate of 0.05, 33.75 gives 1.6875,
                ' which later rounds to 1.69.
                If lChgGstPart = True Then
                    nGstPercen = SysFunc.GetGSTPercent(dInvDate)
                    nPartGst = nPartLineTot * nGstPercen
                    If SysFunc.ChgTaxOnEHF("GSTTAX1") Then nPartGst = nPartGst + (nOtherTaxAmt1 * nGstPercen)
                    If SysFunc.ChgTaxOnEHF("GSTTAX2") Then nPartGst = nPartGst + (nOtherTaxAmt2 * nGstPercen)
                End If
                ' The PST rate is looked up for the invoice date even when PST is not charged. It
                ' is only applied inside the branch below.
                nPstPercen = SysFunc.GetPSTPercent(dInvDate)
                If lChgPstPart = True Then
                    ' PST uses the discounted base plus, optionally, the other-tax amounts. At a
                    ' rate of 0.07 on 33.75 this gives 2.3625, which rounds to 2.36.
                    nPartPst = dBaseAmount * nPstPercen
                    If SysFunc.ChgTaxOnEHF("PSTTAX1") Then nPartPst = nPartPst + (nOtherTaxAmt1 * nPstPercen)
                    If SysFunc.ChgTaxOnEHF("PSTTAX2") Then nPartPst = nPartPst + (nOtherTaxAmt2 * nPstPercen)
                Else
                    nPartPst = 0.0
                End If
                ' A zero discounted line total forces PST to zero, even if an other-tax amount
                ' would have carried PST. GST is not zeroed the same way.
                If nPartLineTot = 0.0 Then nPartPst = 0.0
                nPartPst = System.Math.Round(nPartPst, 2)
                nPartGst = System.Math.Round(nPartGst, 2)
                nPartPrice = System.Math.Round(nPartPrice, 2)
                nOtherTaxAmt1 = System.Math.Round(nOtherTaxAmt1, 2)
                nOtherTaxAmt2 = System.Math.Round(nOtherTaxAmt2, 2)
                ' Total adds the taxes to the undiscounted price and does not subtract the
                ' discount. In the example, 37.50 + 1.69 + 2.36 gives 41.55, although the taxes
                ' were computed on 33.75.
                nPartTotal = System.Math.Round(nPartPrice + nOtherTaxAmt1 + nOtherTaxAmt2 + nPartPst + nPartGst, 2)
                ' A price-included part keeps its computed tax flags but has all money fields
                ' zeroed, so it adds nothing to the invoice totals that PostInvTots later sums.
                If lZero = True Then
                    nPartPst = 0.0
                    nPartLineTot = 0.0
                    nPartTotal = 0.0
                    nPartGst = 0.0
                    nOtherTaxAmt1 = 0.0
                    nOtherTaxAmt2 = 0.0
                    nPartPrice = 0.0
                    nPartEach = 0.0
                End If
                ' The detail id comes from ReturnInvPartId. PartToWOPart and TrParts draw from the
                ' same sequence.
                nInvpartNum = SysFunc.ReturnInvPartId()
                SysVar.TInvPartTable.Insert()
                SysVar.TInvPartTable.PutInt64("DetId", nInvpartNum)
                SysVar.TInvPartTable.PutDouble("PSTAmt", 0.0)
                SysVar.TInvPartTable.PutInt64("Invoice", nInvoice)
                SysVar.TInvPartTable.PutInt64("WarrantyInvoice", 0)
                SysVar.TInvPartTable.PutString("PartNo", cPartNo.ToString.Trim)

                SysVar.TInvPartTable.PutString("Descript", DBFOpen.GetStrData(SysVar.TPartsTable, "Descript").ToString.Trim)
                SysVar.TInvPartTable.PutDouble("Each", nPartEach)
                SysVar.TInvPartTable.PutInt64("Qty", nQty)
                SysVar.TInvPartTable.PutInt64("CoreQty", 0)
                SysVar.TInvPartTable.PutDouble("Price", nPartPrice)
                SysVar.TInvPartTable.PutDouble("Total", nPartTotal)
                SysVar.TInvPartTable.PutDouble("Gst", nPartGst)
                SysVar.TInvPartTable.PutDouble("Pst", nPartPst)
                SysVar.TInvPartTable.PutDouble("OtherTax1", nOtherTaxAmt1)
                SysVar.TInvPartTable.PutDouble("OtherTax2", nOtherTaxAmt2)
                SysVar.TInvPartTable.PutDouble("Cost", nPartCost)
                SysVar.TInvPartTable.PutBoolean("ChgPst", lChgPstPart)
                SysVar.TInvPartTable.PutBoolean("ChgGst", lChgGstPart)
                SysVar.TInvPartTable.PutBoolean("ChgOtherTax1", lChgOtherTax1)
                SysVar.TInvPartTable.PutBoolean("ChgOtherTax2", lChgOtherTax2)
                SysVar.TInvPartTable.PutDateTime("InvDate", dInvDate.Date)
                ' The stored rates are looked up again for the invoice date and are written even
                ' when the matching tax is not charged on this line.
                SysVar.TInvPartTable.PutDouble("PstPer", SysFunc.GetPSTPercent(dInvDate))
                SysVar.TInvPartTable.PutDouble("GstPer", SysFunc.GetGSTPercent(dInvDate))
                ' PartGroup records the trimmed labour code, which ties the part line to the
                ' labour it came with.
                SysVar.TInvPartTable.PutString("PartGroup", cLabNo.ToString.Trim)
                SysVar.TInvPartTable.PutBoolean("WarrantyReplacement", False)
                SysVar.TInvPartTable.PutNull("WarrantyToDate")
                SysVar.TInvPartTable.PutDouble("WarrantyCost", 0)
                SysVar.TInvPartTable.PutString("UserId", SysVar.iUserId.ToString.Trim)
                SysVar.TInvPartTable.PutDateTime("ChgDate", Now())
                SysVar.TInvPartTable.Post()
                ' The new row is unlocked right after Post, using the RowId of the row just
                ' posted.
                SysVar.TInvPartTable.Unlock(SysVar.TInvPartTable.CurrentRow.RowId)
                ' Stock is reduced by the full quantity even for zero-priced parts. UpdatePartsRec
                ' re-finds the part, so TPartsTable ends up on the same row.
                UpdatePartsRec(cPartNo.ToString, nQty)
            End If
        End If
        ' Assigning Nothing resets each local to its type's default; it has no effect visible to
        ' callers.
        nInvpartNum = Nothing
        cPriceList = Nothing
        cCustId = Nothing
        dInvDate = Nothing
        lFleetCust = Nothing
        lFleetGst = Nothing
        lFleetPst = Nothing
        lChgPst = Nothing
        nDisPPer = Nothing
        nPartDisc = Nothing
        nPartPrice = Nothing
        nPartEach = Nothing
        nPartPst = Nothing
        nPartGst = Nothing
        nPartOtherTax1 = Nothing
        nPartOtherTax2 = Nothing
        nPartCost = Nothing
        nPartLineTot = Nothing
        nPstPercen = Nothing
        nGstPercen = Nothing
        nPartPstAmt = Nothing
        dBaseAmount = Nothing
        lChgPstPart = Nothing
        lChgGstPart = Nothing
        lChgOtherTax1 = Nothing
        lChgOtherTax2 = Nothing
        nOtherTaxAmt1 = Nothing
        nOtherTaxAmt2 = Nothing
        nPartTotal = Nothing


    End Sub

    ''' <summary>
    ''' This is the work-order counterpart of PartToInvoicePart, with the same pricing, discount,
    ''' tax and lZero rules. It takes its date from OrdDate on the work order and writes a line to
    ''' the work-order part table with WODate instead of InvDate. It writes no CoreQty, and it also
    ''' reduces stock through UpdatePartsRec.
    ''' </summary>
    Private Sub PartToWOPart(ByVal lZero As Boolean, ByVal nWONum As Long, ByVal cPartNo As String, ByVal cLabNo As String, ByVal nQty As Long)

        Dim nWOPartNum As Long
        Dim cPriceList As String
        Dim cCustId As String
        Dim dWODate As Date
        Dim lFleetCust As Boolean
        Dim lFleetGst As Boolean
        Dim lFleetPst As Boolean
        Dim lChgPst As Boolean
        Dim nDisPPer As Double
        Dim nPartDisc As Double
        Dim nPartPrice As Double
        Dim nPartEach As Double
        Dim nPartPst As Double
        Dim nPartGst As Double
        Dim nPartOtherTax1 As Double
        Dim nPartOtherTax2 As Double
        Dim nPartCost As Double
        Dim nPartLineTot As Double
        Dim nPstPercen As Double
        Dim nGstPercen As Double
        Dim nPartPstAmt As Double
        Dim dBaseAmount As Double
        Dim lChgPstPart As Boolean
        Dim lChgGstPart As Boolean
        Dim lChgOtherTax1 As Boolean
        Dim lChgOtherTax2 As Boolean
        Dim nOtherTaxAmt1 As Double
        Dim nOtherTaxAmt2 As Double
        Dim nPartTotal As Double

        cPartNo = cPartNo.ToString.Trim
        cPartNo = SysFunc.FillInSpace(cPartNo.ToString, 20)
        If SysVar.TPartsTable.Find("PARTNO:" & SysFunc.PrepareStr(cPartNo.ToString), "PARTS_PARTNO", False, False) Then
            nWOPartNum = 0
            cPriceList = "PRICE 1"
            cCustId = ""
            dWODate = Now.Date
            lFleetCust = False
            lFleetGst = False
            lFleetPst = False
            lChgPst = False
            nDisPPer = 0.0
            nPartDisc = 0.0
            nPartPrice = 0.0
            nPartEach = 0.0
            nPartPst = 0.0
            nPartGst = 0.0
            nPartOtherTax1 = 0.0
            nPartOtherTax2 = 0.0
            nPartCost = 0.0
            nPartLineTot = 0.0
            nPstPercen = 0.0
            nGstPercen = 0.0
            nPartPstAmt = 0.0
            dBaseAmount = 0.0
            lChgPstPart = False
            lChgGstPart = True
            lChgOtherTax1 = False
            lChgOtherTax2 = False
            nOtherTaxAmt1 = 0.0
            nOtherTaxAmt2 = 0.0
            nPartTotal = 0.0
            ' If the work-order header is missing, no line is inserted and stock is unchanged.
            If SysVar.TWOrderTable.Find("ORDERNUM:" & nWONum, "WORDER_ORDERNUM", False, False) Then
                If Not SysVar.TWOrderTable.Get("OrdDate").IsNull Then dWODate = SysVar.TWOrderTable.Get("OrdDate").Value
                'check to see if the purchase is discountable
                nDisPPer = DBFOpen.GetDoubleData(SysVar.TWOrderTable, "DisPPer")
                ' The discount is normalised the same way as on invoices: values of 1 or more are
                ' treated as whole percents, so 15 becomes 0.15.
                If nDisPPer >= 1 Then nDisPPer = nDisPPer / 100
                lChgPst = DBFOpen.GetBooleanData(SysVar.TWOrderTable, "ChgPst")
                cCustId = DBFOpen.GetStrData(SysVar.TWOrderTable, "Cust_Id").ToString.Trim
                cCustId = SysFunc.FillInSpace(cCustId.ToString, 20)
                If SysVar.TCustomerTable.Find("CUST_ID:" & SysFunc.PrepareStr(cCustId.ToString), "CUSTOMER_CUSTID", False, False) Then
                    lFleetCust = DBFOpen.GetBooleanData(SysVar.TCustomerTable, "FleetCust")
                    If lFleetCust Then
                        lFleetGst = DBFOpen.GetBooleanData(SysVar.TCustomerTable, "FLEETGST")
                        lFleetPst = DBFOpen.GetBooleanData(SysVar.TCustomerTable, "FLEETPST")
                    End If
                    cPriceList = DBFOpen.GetStrData(SysVar.TCustomerTable, "SetPrice").ToString.Trim
                End If
                If DBFOpen.GetBooleanData(SysVar.TPartsTable, "ChgPst") And lChgPst Then lChgPstPart = True
                If DBFOpen.GetBooleanData(SysVar.TPartsTable, "ChgOtherTax1") Then lChgOtherTax1 = True
                If DBFOpen.GetBooleanData(SysVar.TPartsTable, "ChgOtherTax2") Then lChgOtherTax2 = True
                nPartCost = DBFOpen.GetDoubleData(SysVar.TPartsTable, "Cost")
                If lFleetCust Then
                    nPartEach = DBFOpen.GetDoubleData(SysVar.TPartsTable, "FleetPrice")
                    ' As in the invoice path, fleet tax flags apply unless OVERRIDETAX is set on
                    ' TLabourTable's current row.
                    If Not DBFOpen.GetBooleanData(SysVar.TLabourTable, "OVERRIDETAX") Then
                        lChgPstPart = lFleetPst
                        lChgGstPart = lFleetGst
                    End If

                Else
                    nPartEach = DBFOpen.GetDoubleData(SysVar.TPartsTable, "Price")
                    If cPriceList = "PRICE 2" Then nPartEach = DBFOpen.GetDoubleData(SysVar.TPartsTable, "Price2")
                    If cPriceList = "PRICE 3" Then nPartEach = DBFOpen.GetDoubleData(SysVar.TPartsTable, "Price3")
                End If

                If DBFOpen.GetBooleanData(SysVar.TPartsTable, "OVERRIDETAX") Then
                    lChgPstPart = DBFOpen.GetBooleanData(SysVar.TPartsTable, "ChgPst")
                    lChgGstPart = DBFOpen.GetBooleanData(SysVar.TPartsTable, "ChgGst")
                    lChgOtherTax1 = DBFOpen.GetBooleanData(SysVar.TPartsTable, "ChgOtherTax1")
                    lChgOtherTax2 = DBFOpen.GetBooleanData(SysVar.TPartsTable, "ChgOtherTax2")

                End If
                ' For example, 2 × 40.00 gives 80.00 here. With a 5 percent discount, the taxed
                ' amount becomes 76.00, while Price stays 80.00.
                nPartLineTot = System.Math.Round(nQty * nPartEach, 2)
                nPartPrice = nPartLineTot
                dBaseAmount = nPartLineTot


                'DISCOUNT PART PRICE IF NEEDED
                If SysFunc.GetDiscountSettings("PARTS") = True Then
                    'check for a discount percentage
                    If nDisPPer > 0 Then
                        nPartDisc = nPartLineTot * nDisPPer
                        dBaseAmount = dBaseAmount - (dBaseAmount * nDisPPer)
                    End If
                End If
                nPartLineTot = nPartLineTot - nPartDisc

                If lChgOtherTax1 = True Then
                    nOtherTaxAmt1 = SysFunc.CalcOtherTax("TAX1", nPartLineTot, nQty)

                End If
                If lChgOtherTax2 = True Then
                    nOtherTaxAmt2 = SysFunc.CalcOtherTax("TAX2", nPartLineTot, nQty)
                End If
                If lChgGstPart = True Then
                    nGstPercen = SysFunc.GetGSTPercent(dWODate)
                    nPartGst = nPartLineTot * nGstPercen
                    If SysFunc.ChgTaxOnEHF("GSTTAX1") Then nPartGst = nPartGst + (nOtherTaxAmt1 * nGstPercen)
                    If SysFunc.ChgTaxOnEHF("GSTTAX2") Then nPartGst = nPartGst + (nOtherTaxAmt2 * nGstPercen)
                End If
                nPstPercen = SysFunc.GetPSTPercent(dWODate)
                If lChgPstPart = True Then
                    nPartPst = dBaseAmount * nPstPercen
                    If SysFunc.ChgTaxOnEHF("PSTTAX1") Then nPartPst = nPartPst + (nOtherTaxAmt1 * nPstPercen)
                    If SysFunc.ChgTaxOnEHF("PSTTAX2") Then nPartPst = nPartPst + (nOtherTaxAmt2 * nPstPercen)
                Else
                    nPartPst = 0.0
                End If
                If nPartLineTot = 0.0 Then nPartPst = 0.0
                nPartPst = System.Math.Round(nPartPst, 2)
                nPartGst = System.Math.Round(nPartGst, 2)
                nPartPrice = System.Math.Round(nPartPrice, 2)
                nOtherTaxAmt1 = System.Math.Round(nOtherTaxAmt1, 2)
                nOtherTaxAmt2 = System.Math.Round(nOtherTaxAmt2, 2)
                ' Total is the undiscounted price plus the rounded taxes, just as on invoice part
                ' lines.
                nPartTotal = System.Math.Round(nPartPrice + nOtherTaxAmt1 + nOtherTaxAmt2 + nPartPst + nPartGst, 2)
                If lZero = True Then
                    nPartPst = 0.0
                    nPartLineTot = 0.0
                    nPartTotal = 0.0
                    nPartGst = 0.0
                    nOtherTaxAmt1 = 0.0
                    nOtherTaxAmt2 = 0.0
                    nPartPrice = 0.0
                    nPartEach = 0.0
                End If
                ' Work-order part ids come from the same ReturnInvPartId sequence used for invoice
                ' part lines.
                nWOPartNum = SysFunc.ReturnInvPartId()
                SysVar.TWOPartTable.Insert()
                SysVar.TWOPartTable.PutInt64("DetId", nWOPartNum)
                SysVar.TWOPartTable.PutInt64("WarrantyInvoice", 0)
                ' The field name is written as "OrdernUm". The duplicate check and PostWOTots read
                ' it back as "OrderNum".
                SysVar.TWOPartTable.PutInt64("OrdernUm", nWONum)
                SysVar.TWOPartTable.PutDouble("PSTAmt", 0.0)
                SysVar.TWOPartTable.PutString("PartNo", cPartNo.ToString.Trim)

                SysVar.TWOPartTable.PutString("Descript", DBFOpen.GetStrData(SysVar.TPartsTable, "Descript").ToString.Trim)
                SysVar.TWOPartTable.PutDouble("Each", nPartEach)
                SysVar.TWOPartTable.PutInt64("Qty", nQty)
                SysVar.TWOPartTable.PutDouble("Price", nPartPrice)
                SysVar.TWOPartTable.PutDouble("Total", nPartTotal)
                SysVar.TWOPartTable.PutDouble("Gst", nPartGst)
                SysVar.TWOPartTable.PutDouble("Pst", nPartPst)
                SysVar.TWOPartTable.PutDouble("OtherTax1", nOtherTaxAmt1)
                SysVar.TWOPartTable.PutDouble("OtherTax2", nOtherTaxAmt2)
                SysVar.TWOPartTable.PutDouble("Cost", nPartCost)
                SysVar.TWOPartTable.PutBoolean("ChgPst", lChgPstPart)
                SysVar.TWOPartTable.PutBoolean("ChgGst", lChgGstPart)
                SysVar.TWOPartTable.PutBoolean("ChgOtherTax1", lChgOtherTax1)
                SysVar.TWOPartTable.PutBoolean("ChgOtherTax2", lChgOtherTax2)
                SysVar.TWOPartTable.PutDateTime("WODate", dWODate.Date)
                SysVar.TWOPartTable.PutDouble("PstPer", SysFunc.GetPSTPercent(dWODate))
                SysVar.TWOPartTable.PutDouble("GstPer", SysFunc.GetGSTPercent(dWODate))
                SysVar.TWOPartTable.PutString("PartGroup", cLabNo.ToString.Trim)
                SysVar.TWOPartTable.PutBoolean("WarrantyReplacement", False)
                SysVar.TWOPartTable.PutNull("WarrantyToDate")
                SysVar.TWOPartTable.PutDouble("WarrantyCost", 0)
                SysVar.TWOPartTable.PutString("UserId", SysVar.iUserId.ToString.Trim)
                SysVar.TWOPartTable.PutDateTime("ChgDate", Now())
                SysVar.TWOPartTable.Post()
                SysVar.TWOPartTable.Unlock(SysVar.TWOPartTable.CurrentRow.RowId)
                ' Stock moves out when the part is placed on the work order, not when the order is
                ' invoiced.
                UpdatePartsRec(cPartNo.ToString, nQty)
            End If
        End If
        nWOPartNum = Nothing
        cPriceList = Nothing
        cCustId = Nothing
        dWODate = Nothing
        lFleetCust = Nothing
        lFleetGst = Nothing
        lFleetPst = Nothing
        lChgPst = Nothing
        nDisPPer = Nothing
        nPartDisc = Nothing
        nPartPrice = Nothing
        nPartEach = Nothing
        nPartPst = Nothing
        nPartGst = Nothing
        nPartOtherTax1 = Nothing
        nPartOtherTax2 = Nothing
        nPartCost = Nothing
        nPartLineTot = Nothing
        nPstPercen = Nothing
        nGstPercen = Nothing
        nPartPstAmt = Nothing
        dBaseAmount = Nothing
        lChgPstPart = Nothing
        lChgGstPart = Nothing
        lChgOtherTax1 = Nothing
        lChgOtherTax2 = Nothing
        nOtherTaxAmt1 = Nothing
        nOtherTaxAmt2 = Nothing
        nPartTotal = Nothing


    End Sub
    ''' <summary>
    ''' Rebuilds the work-order header from its part and labour lines plus supplies, and always
    ''' returns True, even when the order is not found or its record cannot be locked. Unlike
    ''' PostInvTots, it applies no header discount and no interest, and it does not set an
    ''' outstanding amount or status.
    ''' </summary>
    Private Function PostWOTots(ByVal nOrdNum As Long) As Boolean
        Dim nParts As Double
        Dim nPartPrice As Double
        Dim nLabPrice As Double
        Dim nGst As Double
        Dim nPst As Double
        Dim nTot As Double
        Dim nSup As Double
        Dim nLabPst As Double
        Dim nParPst As Double
        Dim nLabGst As Double
        Dim nParGst As Double
        Dim nOtherTax1 As Double
        Dim nOtherTax2 As Double
        Dim lChgPst As Boolean
        Dim dInvDate As Date
        dInvDate = Now.Date
        If SysVar.TWOrderTable.Find("ORDERNUM:" & nOrdNum, "WORDER_ORDERNUM", False, False) Then
            ' ChgPst is read from the header here and later decides whether supplies carry PST.
            lChgPst = DBFOpen.GetBooleanData(SysVar.TWOrderTable, "ChgPst")
            If Not SysVar.TWOrderTable.Get("OrdDate").IsNull Then dInvDate = SysVar.TWOrderTable.Get("OrdDate").Value
            nParts = 0.0
            nPartPrice = 0.0
            nLabPrice = 0.0
            nGst = 0.0
            nPst = 0.0
            nTot = 0.0
            nSup = 0.0
            nOtherTax1 = 0.0
            nOtherTax2 = 0.0

            SysVar.TWOPartTable.ActiveIndex = "WOPART_ORDERNUM"
            If SysVar.TWOPartTable.Find("ORDERNUM:" & nOrdNum, "WOPART_ORDERNUM", False, False) Then
                ' This sums stored line amounts. Part Price is the undiscounted line price, and
                ' the taxes are already rounded per line.
                Do While nOrdNum = DBFOpen.GetInt64Data(SysVar.TWOPartTable, "OrderNum") And Not SysVar.TWOPartTable.EndOfTable
                    'DISCOUNT/dFeeAMOUNT DATA
                    nPartPrice = nPartPrice + DBFOpen.GetDoubleData(SysVar.TWOPartTable, "Price")
                    nPst = nPst + DBFOpen.GetDoubleData(SysVar.TWOPartTable, "Pst")
                    nOtherTax1 = nOtherTax1 + DBFOpen.GetDoubleData(SysVar.TWOPartTable, "OtherTax1")
                    nOtherTax2 = nOtherTax2 + DBFOpen.GetDoubleData(SysVar.TWOPartTable, "OtherTax2")
                    nGst = nGst + DBFOpen.GetDoubleData(SysVar.TWOPartTable, "Gst")
                    SysVar.TWOPartTable.Next()
                Loop
            End If

            SysVar.TWOLabTable.ActiveIndex = "WOLAB_ORDERNUM"
            If SysVar.TWOLabTable.Find("ORDERNUM:" & nOrdNum, "WOLAB_ORDERNUM", False, False) Then
                ' Labour lines add their price and taxes into the same running tax totals as the
                ' parts.
                Do While nOrdNum = DBFOpen.GetInt64Data(SysVar.TWOLabTable, "OrderNum") And Not SysVar.TWOLabTable.EndOfTable
                    nLabPrice = nLabPrice + DBFOpen.GetDoubleData(SysVar.TWOLabTable, "Price")
                    nOtherTax1 = nOtherTax1 + DBFOpen.GetDoubleData(SysVar.TWOLabTable, "OtherTax1")
                    nOtherTax2 = nOtherTax2 + DBFOpen.GetDoubleData(SysVar.TWOLabTable, "OtherTax2")
                    nPst = nPst + DBFOpen.GetDoubleData(SysVar.TWOLabTable, "Pst")
                    nGst = nGst + DBFOpen.GetDoubleData(SysVar.TWOLabTable, "Gst")
                    SysVar.TWOLabTable.Next()
                Loop
            End If
            nPartPrice = System.Math.Round(nPartPrice, 2)
            nLabPrice = System.Math.Round(nLabPrice, 2)
            nGst = System.Math.Round(nGst, 2)
            nPst = System.Math.Round(nPst, 2)
            nOtherTax1 = System.Math.Round(nOtherTax1, 2)
            nOtherTax2 = System.Math.Round(nOtherTax2, 2)
            ' The subtotal is parts plus labour, each already rounded to cents.
            nParts = nPartPrice + nLabPrice
            nParts = System.Math.Round(nParts, 2)

            nSup = 0.0
            ' When SupYn is False, a positive Supplies amount already stored on the header is kept
            ' as a manual charge. A zero or negative value becomes 0.
            If DBFOpen.GetBooleanData(SysVar.TWOrderTable, "SupYn") = False Then
                If DBFOpen.GetDoubleData(SysVar.TWOrderTable, "Supplies") > 0.0 Then nSup = DBFOpen.GetDoubleData(SysVar.TWOrderTable, "Supplies")

            End If
            ' When SupYn is True, supplies are a rate times labour only, or times parts plus
            ' labour, depending on GetSupplyLabour, and capped by GetMaxSupDoll. For example,
            ' labour 200 at rate 0.05 gives 10, and a cap of 8 brings it to 8.
            If DBFOpen.GetBooleanData(SysVar.TWOrderTable, "SupYn") = True Then
                If SysFunc.GetSupplyLabour() = True Then
                    nSup = nLabPrice * SysFunc.GetSupRate()
                    If nSup > SysFunc.GetMaxSupDoll() Then nSup = SysFunc.GetMaxSupDoll()
                Else
                    nSup = nParts * SysFunc.GetSupRate()
                    If nSup > SysFunc.GetMaxSupDoll() Then nSup = SysFunc.GetMaxSupDoll()
                End If
            End If
            nSup = System.Math.Round(nSup, 2)
            nParts = nParts + nSup
            nLabPst = 0.0
            nParPst = 0.0
            ' PST on supplies is charged only when the order has ChgPst set. GST on supplies is
            ' always charged.
            If lChgPst = True Then
                nParPst = nSup * SysFunc.GetPSTPercent(dInvDate)
                nParPst = System.Math.Round(nParPst, 2)
            End If

            nParGst = nSup * SysFunc.GetGSTPercent(dInvDate)
            nParGst = System.Math.Round(nParGst, 2)
            nParts = System.Math.Round(nParts, 2)
            ' Header fields are written only if the lock succeeds. Otherwise, the computed totals
            ' are discarded and the header keeps its old values.
            If DBFOpen.LockRecord(SysVar.TWOrderTable, "Work Order Header Record") Then
                SysVar.TWOrderTable.PutDouble("Parts", nPartPrice)
                SysVar.TWOrderTable.PutDouble("Labour", nLabPrice)
                SysVar.TWOrderTable.PutDouble("Supplies", nSup)
                SysVar.TWOrderTable.PutDouble("SubTot", nParts)
                ' The stored Gst and Pst include the tax on supplies on top of the summed line
                ' taxes.
                SysVar.TWOrderTable.PutDouble("Gst", nGst + nParGst)
                SysVar.TWOrderTable.PutDouble("Pst", nPst + nParPst)
                SysVar.TWOrderTable.PutDouble("OtherTax1", nOtherTax1)
                SysVar.TWOrderTable.PutDouble("OtherTax2", nOtherTax2)

                'ADD GST/PST
                nParts = nParts + nGst + nPst + nParPst + nOtherTax1 + nOtherTax2 + nParGst
                ' The grand total is the subtotal including supplies, plus line GST and PST,
                ' supplies GST and PST, and both other taxes.
                nParts = System.Math.Round(nParts, 2)
                SysVar.TWOrderTable.PutDouble("Total", nParts)
                SysVar.TWOrderTable.PutString("UserId", SysVar.iUserId.ToString.Trim)
                SysVar.TWOrderTable.PutDateTime("ChgDate", Now.Date)
                SysVar.TWOrderTable.Post()
                SysVar.TWOrderTable.Unlock(SysVar.TWOrderTable.CurrentRow.RowId)

            End If

        End If
        nParts = Nothing
        nPartPrice = Nothing
        nLabPrice = Nothing
        nGst = Nothing
        nPst = Nothing
        nTot = Nothing
        nSup = Nothing
        nLabPst = Nothing
        nParPst = Nothing
        nLabGst = Nothing
        nParGst = Nothing
        nOtherTax1 = Nothing
        nOtherTax2 = Nothing
        lChgPst = Nothing
        dInvDate = Nothing
        Return True
    End Function

    ''' <summary>
    ''' Returns the new invoice number, or 0 when the estimate is not found. The header is posted
    ''' before any lines are copied, so PostInvTots can find it by number. The lines are copied
    ''' before totalling, and the estimate is stamped with the invoice number last.
    ''' </summary>
    Public Function EstimateToInvoice(ByVal nEst As Long) As Long
        Dim nInv As Long
        nInv = 0

        If SysVar.TEstimateTable.Find("ESTNUM:" & nEst, "ESTIMATE_ESTNUM", False, False) Then
            ' The invoice number is taken from ReturnNextInvNo before any row is inserted.
            nInv = SysFunc.ReturnNextInvNo()
            SysVar.TInvoiceTable.Insert()
            SysVar.TInvoiceTable.PutInt64("Invoice", nInv)
            SysVar.TInvoiceTable.PutString("InvStat", "OPEN")
            SysVar.TInvoiceTable.PutString("Status", "DUE")
            SysVar.TInvoiceTable.PutBoolean("Void", False)
            SysVar.TInvoiceTable.PutBoolean("BadDebt", False)
            ' The money fields start at zero. PostInvTots later fills Parts, Labour, Supplies,
            ' SubTot, the taxes, Total and the outstanding amount from the copied lines.
            SysVar.TInvoiceTable.PutDouble("OutStand", 0.0)
            SysVar.TInvoiceTable.PutDouble("Parts", 0.0)
            SysVar.TInvoiceTable.PutDouble("Labour", 0.0)
            ' DispPer is set to 0, so PostInvTots computes no labour discount for a freshly
            ' converted invoice.
            SysVar.TInvoiceTable.PutDouble("DispPer", 0.0)
            SysVar.TInvoiceTable.PutDouble("Discount", 0.0)
            SysVar.TInvoiceTable.PutDouble("SubTot", 0.0)
            SysVar.TInvoiceTable.PutDouble("Pst", 0.0)
            SysVar.TInvoiceTable.PutDouble("Gst", 0.0)
            SysVar.TInvoiceTable.PutDouble("OtherTax1", 0.0)
            SysVar.TInvoiceTable.PutDouble("OtherTax2", 0.0)
            SysVar.TInvoiceTable.PutDouble("Interest", 0.0)
            SysVar.TInvoiceTable.PutDouble("Total", 0.0)
            SysVar.TInvoiceTable.PutInt64("OrderNum", 0)
            SysVar.TInvoiceTable.PutDouble("Amt_Paid", 0.0)
            SysVar.TInvoiceTable.PutInt64("TruckId", DBFOpen.GetInt64Data(SysVar.TEstimateTable, "TruckId"))
            SysVar.TInvoiceTable.PutString("Phone", DBFOpen.GetStrData(SysVar.TEstimateTable, "Phone").ToString)
            SysVar.TInvoiceTable.PutString("Cust_Id", DBFOpen.GetStrData(SysVar.TEstimateTable, "Cust_Id").ToString)
            SysVar.TInvoiceTable.PutString("Company", DBFOpen.GetStrData(SysVar.TEstimateTable, "Company").ToString)
            SysVar.TInvoiceTable.PutString("Addr1", DBFOpen.GetStrData(SysVar.TEstimateTable, "Addr1").ToString)
            SysVar.TInvoiceTable.PutString("Addr2", DBFOpen.GetStrData(SysVar.TEstimateTable, "Addr2").ToString)
            SysVar.TInvoiceTable.PutString("City", DBFOpen.GetStrData(SysVar.TEstimateTable, "City").ToString)
            SysVar.TInvoiceTable.PutString("Province", DBFOpen.GetStrData(SysVar.TEstimateTable, "Province").ToString)
            SysVar.TInvoiceTable.PutString("PostalCode", DBFOpen.GetStrData(SysVar.TEstimateTable, "PostalCode").ToString)
            SysVar.TInvoiceTable.PutString("PlateNo", DBFOpen.GetStrData(SysVar.TEstimateTable, "PlateNo").ToString)
            SysVar.TInvoiceTable.PutString("UnitNo", DBFOpen.GetStrData(SysVar.TEstimateTable, "UnitNo").ToString)
            SysVar.TInvoiceTable.PutInt32("Year", DBFOpen.GetInt32Data(SysVar.TEstimateTable, "Year"))
            SysVar.TInvoiceTable.PutDouble("Hours", 0.0)
            ' Mid is 1-based, so Remarks keeps at most the first 59 characters of the estimate's
            ' remarks.
            SysVar.TInvoiceTable.PutString("Remarks", Mid(DBFOpen.GetStrData(SysVar.TEstimateTable, "Remarks").ToString, 1, 59))
            SysVar.TInvoiceTable.PutString("Mech", " ")
            SysVar.TInvoiceTable.PutString("Make", DBFOpen.GetStrData(SysVar.TEstimateTable, "Make").ToString)
            SysVar.TInvoiceTable.PutString("Model", DBFOpen.GetStrData(SysVar.TEstimateTable, "Model").ToString)
            SysVar.TInvoiceTable.PutString("Veh_Id", DBFOpen.GetStrData(SysVar.TEstimateTable, "Veh_Id").ToString)
            SysVar.TInvoiceTable.PutString("RegNo", DBFOpen.GetStrData(SysVar.TEstimateTable, "RegNo").ToString)
            SysVar.TInvoiceTable.PutString("SixId", DBFOpen.GetStrData(SysVar.TEstimateTable, "SixId").ToString)
            SysVar.TInvoiceTable.PutString("PoNum", " ")
            SysVar.TInvoiceTable.PutString("PstNo", " ")
            SysVar.TInvoiceTable.PutString("KmMp", DBFOpen.GetStrData(SysVar.TEstimateTable, "KmMp").ToString)
            SysVar.TInvoiceTable.PutString("EmpId1", " ")
            SysVar.TInvoiceTable.PutString("EmpId2", " ")
            SysVar.TInvoiceTable.PutString("EmpId3", " ")
            SysVar.TInvoiceTable.PutString("ClaimNo", " ")
            SysVar.TInvoiceTable.PutString("Insured", " ")
            SysVar.TInvoiceTable.PutBoolean("IncGst", False)
            SysVar.TInvoiceTable.PutBoolean("IncPst", False)
            SysVar.TInvoiceTable.PutBoolean("IncOTax1", False)
            SysVar.TInvoiceTable.PutBoolean("IncOTax2", False)
            SysVar.TInvoiceTable.PutBoolean("InsInv", False)
            SysVar.TInvoiceTable.PutString("InsAddr1", " ")
            SysVar.TInvoiceTable.PutString("InsAddr2", " ")
            SysVar.TInvoiceTable.PutString("InsCity", " ")
            SysVar.TInvoiceTable.PutString("InsPostalCode", " ")
            SysVar.TInvoiceTable.PutString("InsPhone", " ")
            SysVar.TInvoiceTable.PutString("InsProvince", " ")
            SysVar.TInvoiceTable.PutDouble("HoursDue", 0)
            SysVar.TInvoiceTable.PutDouble("MileageDue", 0)
            SysVar.TInvoiceTable.PutString("KmmpDue", " ")
            SysVar.TInvoiceTable.PutDouble("Mileage", DBFOpen.GetDoubleData(SysVar.TEstimateTable, "Mileage"))
            ' InvDate takes the current date and time. PostInvTots uses it to choose the tax rates
            ' for supplies.
            SysVar.TInvoiceTable.PutDateTime("InvDate", Now)
            SysVar.TInvoiceTable.PutNull("MvDate")
            SysVar.TInvoiceTable.PutNull("WarrantyDate")
            SysVar.TInvoiceTable.PutNull("ServiceDue")
            ' The invoice is marked as an account invoice when the estimate has a non-blank
            ' customer id.
            If DBFOpen.GetStrData(SysVar.TEstimateTable, "Cust_Id").ToString.Trim.Length > 0 Then
                SysVar.TInvoiceTable.PutBoolean("Acct", True)
            Else
                SysVar.TInvoiceTable.PutBoolean("Acct", False)
            End If
            SysVar.TInvoiceTable.PutBoolean("ChgPst", DBFOpen.GetBooleanData(SysVar.TEstimateTable, "ChgPst"))
            ' SupYn and ChgPst carry over from the estimate and decide whether PostInvTots adds
            ' supplies and PST on them.
            SysVar.TInvoiceTable.PutBoolean("SupYn", DBFOpen.GetBooleanData(SysVar.TEstimateTable, "SupYn"))
            SysVar.TInvoiceTable.PutInt64("OrderNum", 0)
            SysVar.TInvoiceTable.Post()
            SysVar.TInvoiceTable.Unlock(SysVar.TInvoiceTable.CurrentRow.RowId)
            ' Labour lines and then part lines are copied before totalling. PostInvTots reads all
            ' of them back by invoice number.
            TrLabour(nEst, nInv)
            TrParts(nEst, nInv)
            PostInvTots(nInv)
            ' The back-link relies on TEstimateTable still being on the estimate found at the
            ' start. The copying and totalling steps move other tables, not this one. The link is
            ' skipped if the record cannot be locked.
            If DBFOpen.LockRecord(SysVar.TEstimateTable, "Estimates Header Record") Then
                SysVar.TEstimateTable.PutInt64("Invoice", nInv)
                SysVar.TEstimateTable.Post()
                SysVar.TEstimateTable.Unlock(SysVar.TEstimateTable.CurrentRow.RowId)
            End If

        End If
        Return nInv

    End Function
    ''' <summary>
    ''' Copies each estimate labour line to a new invoice labour line with the same stored amounts
    ''' and tax flags, without recomputing prices or taxes. It does nothing when the estimate has no
    ''' labour lines.
    ''' </summary>
    Private Sub TrLabour(ByVal nEst As Long, ByVal nInv As Long)
        Dim nInvLabNum As Long
        nInvLabNum = 0
        SysVar.TEstLabTable.ActiveIndex = "ESTLAB_ESTNUM"
        If SysVar.TEstLabTable.Find("ESTNUM:" & nEst, "ESTLAB_ESTNUM", False, False) Then
            ' The walk relies on the ESTLAB_ESTNUM index keeping an estimate's labour rows
            ' contiguous, and it stops at the first row from another estimate.
            Do While DBFOpen.GetInt64Data(SysVar.TEstLabTable, "EstNum") = nEst And Not SysVar.TEstLabTable.EndOfTable
                nInvLabNum = SysFunc.ReturnInvLabId()
                SysVar.TInvLabTable.Insert()
                SysVar.TInvLabTable.PutInt64("DetId", nInvLabNum)
                SysVar.TInvLabTable.PutInt64("Invoice", nInv)
                SysVar.TInvLabTable.PutString("LabNo", DBFOpen.GetStrData(SysVar.TEstLabTable, "LabNo").ToString)
                SysVar.TInvLabTable.PutString("Descript", DBFOpen.GetStrData(SysVar.TEstLabTable, "Descript").ToString)
                SysVar.TInvLabTable.PutDouble("Each", DBFOpen.GetDoubleData(SysVar.TEstLabTable, "Each"))
                SysVar.TInvLabTable.PutDouble("Hours", DBFOpen.GetDoubleData(SysVar.TEstLabTable, "Hours"))
                SysVar.TInvLabTable.PutDouble("Price", DBFOpen.GetDoubleData(SysVar.TEstLabTable, "Price"))
                SysVar.TInvLabTable.PutDouble("LineTotal", DBFOpen.GetDoubleData(SysVar.TEstLabTable, "LineTotal"))
                SysVar.TInvLabTable.PutDouble("Gst", DBFOpen.GetDoubleData(SysVar.TEstLabTable, "GST"))
                SysVar.TInvLabTable.PutDouble("Pst", DBFOpen.GetDoubleData(SysVar.TEstLabTable, "Pst"))
                SysVar.TInvLabTable.PutDouble("PstAmt", DBFOpen.GetDoubleData(SysVar.TEstLabTable, "PstAmt"))
                SysVar.TInvLabTable.PutDouble("OtherTax1", DBFOpen.GetDoubleData(SysVar.TEstLabTable, "OtherTax1"))
                SysVar.TInvLabTable.PutDouble("OtherTax2", DBFOpen.GetDoubleData(SysVar.TEstLabTable, "OtherTax2"))

                SysVar.TInvLabTable.PutBoolean("ChgPst", DBFOpen.GetBooleanData(SysVar.TEstLabTable, "ChgPst"))
                SysVar.TInvLabTable.PutBoolean("ChgGst", DBFOpen.GetBooleanData(SysVar.TEstLabTable, "ChgGst"))
                SysVar.TInvLabTable.PutBoolean("ChgOtherTax1", DBFOpen.GetBooleanData(SysVar.TEstLabTable, "ChgOtherTax1"))
                SysVar.TInvLabTable.PutBoolean("ChgOtherTax2", DBFOpen.GetBooleanData(SysVar.TEstLabTable, "ChgOtherTax2"))

                ' The line date is today's date, not the invoice header's stored date and time.
                SysVar.TInvLabTable.PutDateTime("InvDate", Now.Date)
                SysVar.TInvLabTable.PutString("UserId", SysVar.iUserId.ToString.Trim)
                SysVar.TInvLabTable.PutDateTime("ChgDate", Now())
                SysVar.TInvLabTable.Post()
                SysVar.TInvLabTable.Unlock(SysVar.TInvLabTable.CurrentRow.RowId)
                SysVar.TEstLabTable.Next()
            Loop

        End If
    End Sub

    ''' <summary>
    ''' Copies each estimate part line to the invoice as it was priced on the estimate. Only Cost is
    ''' taken fresh from the parts table. Every copied line reduces stock by its quantity.
    ''' </summary>
    Private Sub TrParts(ByVal nEst As Long, ByVal nInv As Long)
        Dim nInvPartNum As Long
        nInvPartNum = 0
        SysVar.TEstPartTable.ActiveIndex = "ESTPART_ESTNUM"
        If SysVar.TEstPartTable.Find("ESTNUM:" & nEst, "ESTPART_ESTNUM", False, False) Then
            Do While DBFOpen.GetInt64Data(SysVar.TEstPartTable, "EstNum") = nEst And Not SysVar.TEstPartTable.EndOfTable
                nInvPartNum = SysFunc.ReturnInvPartId()
                SysVar.TInvPartTable.Insert()
                SysVar.TInvPartTable.PutInt64("DetId", nInvPartNum)
                SysVar.TInvPartTable.PutInt64("Invoice", nInv)
                SysVar.TInvPartTable.PutString("PartNo", DBFOpen.GetStrData(SysVar.TEstPartTable, "PartNo").ToString)
                SysVar.TInvPartTable.PutString("Descript", DBFOpen.GetStrData(SysVar.TEstPartTable, "Descript").ToString)
                SysVar.TInvPartTable.PutDouble("Each", DBFOpen.GetDoubleData(SysVar.TEstPartTable, "Each"))
                SysVar.TInvPartTable.PutInt64("Qty", DBFOpen.GetInt64Data(SysVar.TEstPartTable, "Qty"))
                SysVar.TInvPartTable.PutDouble("Price", DBFOpen.GetDoubleData(SysVar.TEstPartTable, "Price"))
                ' The estimate's LineTotal is stored as the invoice line Total, while Price is
                ' copied from the estimate's Price.
                SysVar.TInvPartTable.PutDouble("Total", DBFOpen.GetDoubleData(SysVar.TEstPartTable, "LineTotal"))
                SysVar.TInvPartTable.PutDouble("Gst", DBFOpen.GetDoubleData(SysVar.TEstPartTable, "GST"))
                SysVar.TInvPartTable.PutDouble("Pst", DBFOpen.GetDoubleData(SysVar.TEstPartTable, "Pst"))
                SysVar.TInvPartTable.PutDouble("OtherTax1", DBFOpen.GetDoubleData(SysVar.TEstPartTable, "OtherTax1"))
                SysVar.TInvPartTable.PutDouble("OtherTax2", DBFOpen.GetDoubleData(SysVar.TEstPartTable, "OtherTax2"))
                ' The cost comes from the parts table's current Cost, looked up with the part
                ' number exactly as read from the estimate line.
                SysVar.TInvPartTable.PutDouble("Cost", ReturnPartCost(DBFOpen.GetStrData(SysVar.TEstPartTable, "PartNo").ToString))
                SysVar.TInvPartTable.PutBoolean("ChgPst", DBFOpen.GetBooleanData(SysVar.TEstPartTable, "ChgPst"))
                SysVar.TInvPartTable.PutBoolean("ChgGst", DBFOpen.GetBooleanData(SysVar.TEstPartTable, "ChgGst"))
                SysVar.TInvPartTable.PutBoolean("ChgOtherTax1", DBFOpen.GetBooleanData(SysVar.TEstPartTable, "ChgOtherTax1"))
                SysVar.TInvPartTable.PutBoolean("ChgOtherTax2", DBFOpen.GetBooleanData(SysVar.TEstPartTable, "ChgOtherTax2"))
                SysVar.TInvPartTable.PutDateTime("InvDate", Now.Date)
                SysVar.TInvPartTable.PutBoolean("WarrantyReplacement", False)
                SysVar.TInvPartTable.PutNull("WarrantyToDate")
                SysVar.TInvPartTable.PutDouble("WarrantyCost", 0.0)
                SysVar.TInvPartTable.PutDouble("PSTAmt", 0.0)
                SysVar.TInvPartTable.PutInt64("WarrantyInvoice", 0)
                SysVar.TInvPartTable.PutString("UserId", SysVar.iUserId.ToString.Trim)
                SysVar.TInvPartTable.PutDateTime("ChgDate", Now())
                SysVar.TInvPartTable.Post()
                SysVar.TInvPartTable.Unlock(SysVar.TInvPartTable.CurrentRow.RowId)
                ' Stock is reduced once per copied line. The same part on two estimate lines is
                ' reduced twice.
                UpdatePartsRec(DBFOpen.GetStrData(SysVar.TEstPartTable, "PartNo").ToString, DBFOpen.GetInt64Data(SysVar.TEstPartTable, "Qty"))

                SysVar.TEstPartTable.Next()
            Loop

        End If
    End Sub
    ''' <summary>
    ''' Moves nQty units out of stock by subtracting from Qty and adding to QtyOut. For example, Qty
    ''' 10, QtyOut 2 and nQty 3 become 7 and 5. Qty is not floored, so on-hand stock can go
    ''' negative. Blank part numbers are ignored.
    ''' </summary>
    Friend Sub UpdatePartsRec(ByVal cPartNo As String, ByVal nQty As Long)
        Dim nAftQty As Long
        nAftQty = 0
        If cPartNo.ToString.Trim.Length > 0 Then
            cPartNo = cPartNo.ToString.Trim
            ' The number is padded to 20 only when it is shorter, so a value that is already 20 or
            ' more characters is used as trimmed.
            If cPartNo.ToString.Length < 20 Then cPartNo = SysFunc.FillInSpace(cPartNo.ToString, 20)
            If SysVar.TPartsTable.Find("PARTNO:" & SysFunc.PrepareStr(cPartNo.ToString), "PARTS_PARTNO", False, False) Then
                ' If the parts record cannot be locked, the stock change is silently skipped and
                ' the caller is not told.
                If DBFOpen.LockRecord(SysVar.TPartsTable, "Parts Inventory record") Then
                    nAftQty = DBFOpen.GetInt64Data(SysVar.TPartsTable, "Qty") - nQty
                    SysVar.TPartsTable.PutInt64("Qty", nAftQty)
                    nAftQty = DBFOpen.GetInt64Data(SysVar.TPartsTable, "QtyOut") + nQty
                    SysVar.TPartsTable.PutInt64("QtyOut", nAftQty)
                    SysVar.TPartsTable.Post()
                    SysVar.TPartsTable.Unlock(SysVar.TPartsTable.CurrentRow.RowId)
                End If

            End If
            nAftQty = Nothing

        End If

    End Sub

    ''' <summary>
    ''' Returns the part's Cost, or 0.0 when no part matches. It leaves TPartsTable on the matched
    ''' row.
    ''' </summary>
    Private Function ReturnPartCost(ByVal cPartNo As String) As Double
        Dim nCost As Double
        nCost = 0.0
        If SysVar.TPartsTable.Find("PARTNO:" & SysFunc.PrepareStr(cPartNo.ToString), "PARTS_PARTNO", False, False) Then
            nCost = DBFOpen.GetDoubleData(SysVar.TPartsTable, "Cost")

        End If
        Return nCost
    End Function

    ''' <summary>
    ''' Builds a short vehicle id from the trimmed VIN. Makes containing FORD or STERLING (any case,
    ''' because the make is upper-cased) keep the last 8 characters; others keep the last 6. A VIN
    ''' of 8 characters or fewer is returned whole, so a 7-character VIN stays 7 characters long for
    ''' any make.
    ''' </summary>
    Private Function RetSixId(ByVal cVin As String, ByVal cMake As String) As String
        Dim cRetVin As String
        Dim cId As String
        cId = " "
        cMake = cMake.ToString.ToUpper
        cRetVin = cVin.ToString.Trim
        If cRetVin.ToString.Length > 8 Then
            If InStr(cMake, "FORD") > 0 Or InStr(cMake, "STERLING") > 0 Then
                cId = cRetVin.ToString.Substring(cRetVin.ToString.Length - 8)
            Else
                cId = cRetVin.ToString.Substring(cRetVin.ToString.Length - 6)

            End If

        Else
            cId = cRetVin.ToString
        End If
        cRetVin = Nothing
        Return cId
    End Function

    ''' <summary>
    ''' Rebuilds the invoice header from its part and labour lines. Only labour prices receive the
    ''' header discount, while part prices are summed as stored. Supplies, interest and the amount
    ''' paid are then folded into SubTot, Total and the outstanding amount. It does nothing when the
    ''' invoice is not found.
    ''' </summary>
    Friend Sub PostInvTots(ByVal nInvoice As Long)
        Dim nParts As Double
        Dim nPartPrice As Double
        Dim nLabPrice As Double
        Dim nGst As Double
        Dim nPst As Double
        Dim nDue As Double
        Dim nTot As Double
        Dim nSup As Double
        Dim nDisp As Double
        Dim nDiscount As Double
        Dim nLab As Double
        Dim nOtherTax1 As Double
        Dim nOtherTax2 As Double
        Dim nLabPst As Double
        Dim nParPst As Double
        Dim nLabGst As Double
        Dim nParGst As Double
        Dim nCalcDis As Double
        Dim nCalcSub As Double
        If SysVar.TInvoiceTable.Find("INVOICE:" & nInvoice, "INVOICE_INVOICE", False, False) Then
            nDue = 0.0
            nDiscount = 0.0
            nDisp = DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "DispPer")
            ' Discount normalisation: 10 becomes 0.10, while values below 1 are taken as fractions
            ' already.
            If nDisp >= 1 Then nDisp = nDisp / 100
            nParts = 0.0
            nPartPrice = 0.0
            nLabPrice = 0.0
            nGst = 0.0
            nPst = 0.0
            nDue = 0.0
            nTot = 0.0
            nSup = 0.0
            nLab = 0.0
            nOtherTax1 = 0.0
            nOtherTax2 = 0.0
            SysVar.TInvPartTable.ActiveIndex = "INVPART_INVOICE"
            If SysVar.TInvPartTable.Find("INVOICE:" & nInvoice, "INVPART_INVOICE", False, False) Then
                ' This sums the part lines' stored Price, Pst, Gst and other taxes. Price-included
                ' parts contribute 0 because their amounts were zeroed on insert.
                Do While nInvoice = DBFOpen.GetInt64Data(SysVar.TInvPartTable, "Invoice") And Not SysVar.TInvPartTable.EndOfTable
                    'DISCOUNT/dFeeAMOUNT DATA
                    nPartPrice = nPartPrice + DBFOpen.GetDoubleData(SysVar.TInvPartTable, "Price")
                    nPst = nPst + DBFOpen.GetDoubleData(SysVar.TInvPartTable, "Pst")
                    nOtherTax1 = nOtherTax1 + DBFOpen.GetDoubleData(SysVar.TInvPartTable, "OtherTax1")
                    nOtherTax2 = nOtherTax2 + DBFOpen.GetDoubleData(SysVar.TInvPartTable, "OtherTax2")
                    nGst = nGst + DBFOpen.GetDoubleData(SysVar.TInvPartTable, "Gst")
                    SysVar.TInvPartTable.Next()
                Loop
            End If
            SysVar.TInvLabTable.ActiveIndex = "INVLAB_INVOICE"
            If SysVar.TInvLabTable.Find("INVOICE:" & nInvoice, "INVLAB_INVOICE", False, False) Then
                Do While nInvoice = DBFOpen.GetInt64Data(SysVar.TInvLabTable, "Invoice") And Not SysVar.TInvLabTable.EndOfTable
                    nCalcSub = 0.0
                    nCalcDis = 0.0
                    nCalcSub = DBFOpen.GetDoubleData(SysVar.TInvLabTable, "Price")
                    ' The discount is taken per labour line on its Price. For example, at 0.10,
                    ' lines of 100 and 50 give a discount of 15.
                    If nDisp > 0.0 Then
                        nCalcDis = nCalcSub * nDisp
                        nDiscount = nDiscount + nCalcDis
                    End If
                    nLabPrice = nLabPrice + DBFOpen.GetDoubleData(SysVar.TInvLabTable, "Price")

                    nOtherTax1 = nOtherTax1 + DBFOpen.GetDoubleData(SysVar.TInvLabTable, "OtherTax1")
                    nOtherTax2 = nOtherTax2 + DBFOpen.GetDoubleData(SysVar.TInvLabTable, "OtherTax2")
                    nPst = nPst + DBFOpen.GetDoubleData(SysVar.TInvLabTable, "Pst")
                    nGst = nGst + DBFOpen.GetDoubleData(SysVar.TInvLabTable, "Gst")
                    SysVar.TInvLabTable.Next()
                Loop
            End If
            nPartPrice = System.Math.Round(nPartPrice, 2)
            nLabPrice = System.Math.Round(nLabPrice, 2)
            nDiscount = System.Math.Round(nDiscount, 2)
            nGst = System.Math.Round(nGst, 2)
            nPst = System.Math.Round(nPst, 2)

            nOtherTax1 = System.Math.Round(nOtherTax1, 2)
            nOtherTax2 = System.Math.Round(nOtherTax2, 2)


            nParts = nPartPrice + nLabPrice
            nParts = System.Math.Round(nParts, 2)
            ' The subtotal is parts plus labour, minus the rounded labour discount. With parts 40,
            ' labour 150 and discount 15, it is 175.
            nParts = nParts - nDiscount
            nSup = 0.0
            ' Unlike PostWOTots, there is no manual supplies case. When SupYn is False, supplies
            ' are always 0.
            If DBFOpen.GetBooleanData(SysVar.TInvoiceTable, "SupYn") = True Then
                If SysFunc.GetSupplyLabour() = True Then
                    nSup = nLabPrice * SysFunc.GetSupRate()
                    If nSup > SysFunc.GetMaxSupDoll() Then nSup = SysFunc.GetMaxSupDoll()
                Else
                    ' Here the supplies base is the subtotal after the discount and before
                    ' supplies. For example, 175 at rate 0.05 gives 8.75, unless the cap is lower.
                    nSup = nParts * SysFunc.GetSupRate()
                    If nSup > SysFunc.GetMaxSupDoll() Then nSup = SysFunc.GetMaxSupDoll()
                End If
            End If
            nSup = System.Math.Round(nSup, 2)
            nParts = nParts + nSup
            nLabPst = 0.0
            nParPst = 0.0
            If DBFOpen.GetBooleanData(SysVar.TInvoiceTable, "ChgPst") = True Then
                ' PST and GST on supplies use rates for the invoice's stored InvDate. PST applies
                ' only when the header's ChgPst is set.
                nParPst = nSup * SysFunc.GetPSTPercent(CDate(SysVar.TInvoiceTable.Get("InvDate").Value))
                nParPst = System.Math.Round(nParPst, 2)
            End If

            nParGst = nSup * SysFunc.GetGSTPercent(CDate(SysVar.TInvoiceTable.Get("InvDate").Value))
            nParGst = System.Math.Round(nParGst, 2)
            ' The header is updated only if it can be locked. Otherwise, nothing is written and
            ' the caller is not told.
            If DBFOpen.LockRecord(SysVar.TInvoiceTable, "Invoice Header Record") Then
                SysVar.TInvoiceTable.PutDouble("Parts", nPartPrice)
                SysVar.TInvoiceTable.PutDouble("Labour", nLabPrice)
                SysVar.TInvoiceTable.PutDouble("Supplies", nSup)
                SysVar.TInvoiceTable.PutDouble("SubTot", nParts)
                SysVar.TInvoiceTable.PutDouble("Gst", nGst + nParGst)
                SysVar.TInvoiceTable.PutDouble("Pst", nPst + nParPst)
                SysVar.TInvoiceTable.PutDouble("OtherTax1", nOtherTax1)
                SysVar.TInvoiceTable.PutDouble("OtherTax2", nOtherTax2)

                'ADD GST/PST
                nParts = nParts + nGst + nPst + DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "Interest") + nParPst + nOtherTax1 + nOtherTax2 + nParGst
                nParts = System.Math.Round(nParts, 2)
                SysVar.TInvoiceTable.PutDouble("Total", nParts)
                ' The outstanding amount is Total minus Amt_Paid, rounded to cents.
                nParts = nParts - DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "Amt_Paid")
                nParts = System.Math.Round(nParts, 2)
                SysVar.TInvoiceTable.PutDouble("OutSTand", nParts)
                SysVar.TInvoiceTable.PutDouble("Discount", nDiscount)
                ' Status is set to DUE only when an amount remains outstanding. A zero or negative
                ' balance leaves the existing status unchanged.
                If nParts > 0.0 Then
                    SysVar.TInvoiceTable.PutString("Status", "DUE")
                End If
                SysVar.TInvoiceTable.Post()
                SysVar.TInvoiceTable.Unlock(SysVar.TInvoiceTable.CurrentRow.RowId)

            End If
        End If
        nParts = Nothing
        nPartPrice = Nothing
        nLabPrice = Nothing
        nGst = Nothing
        nPst = Nothing
        nDue = Nothing
        nTot = Nothing
        nSup = Nothing
        nDisp = Nothing
        nDiscount = Nothing
        nLab = Nothing
        nOtherTax1 = Nothing
        nOtherTax2 = Nothing
        nLabPst = Nothing
        nParPst = Nothing
        nLabGst = Nothing
        nParGst = Nothing
        nCalcDis = Nothing
        nCalcSub = Nothing
    End Sub

End Module
