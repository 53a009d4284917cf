''' <summary>
''' Part or labour lines of an estimate or a work order (ESTPART, ESTLAB, WOPART, WOLAB). EstPart,
''' EstLab, WOPart and WOLab open it on their table. A line is priced from the parts or labour
''' table for the header's customer and date; the header totals are recalculated after each change.
''' Closing returns OK so the caller reloads.
''' </summary>
Public Class DocLines
    ''' <summary>
    ''' Number of the estimate or work order whose lines are shown.
    ''' </summary>
    Private nDoc As Long
    ''' <summary>
    ''' "VIEW" hides every entry control; any other mode allows adding and deleting.
    ''' </summary>
    Private cMode As String
    ''' <summary>
    ''' Used as given, case-sensitively, as table and index prefix: "ESTPART", "ESTLAB", "WOPART" or
    ''' "WOLAB".
    ''' </summary>
    Private cKind As String
    Private lParts, lWO As Boolean
    Private tLine, tHead As VistaDB.DDA.IVistaDBTable
    ''' <summary>
    ''' Column names that differ between the four line tables, set once in the constructor.
    ''' </summary>
    Private cKeyCol, cCodeCol, cQtyCol, cTotCol As String

    Public Sub New(ByVal nNum As Long, ByVal cM As String, ByVal cK As String)
        InitializeComponent()
        nDoc = nNum
        cMode = cM.ToString.Trim.ToUpper
        cKind = cK
        ' Example: "WOPART" gives lParts and lWO True, key OrderNum, code PartNo, quantity Qty,
        ' total Total; "ESTLAB" gives EstNum, LabNo, Hours and LineTotal.
        lParts = cKind.EndsWith("PART")
        lWO = cKind.StartsWith("WO")
        cKeyCol = IIf(lWO, "OrderNum", "EstNum")
        cCodeCol = IIf(lParts, "PartNo", "LabNo")
        cQtyCol = IIf(lParts, "Qty", "Hours")
        cTotCol = IIf(cKind = "WOPART", "Total", "LineTotal")
    End Sub

    Private Function LineTable() As VistaDB.DDA.IVistaDBTable
        Select Case cKind
            Case "ESTPART" : Return SysVar.TEstPartTable
            Case "ESTLAB" : Return SysVar.TEstLabTable
            Case "WOPART" : Return SysVar.TWOPartTable
        End Select
        ' Any kind other than the first three falls through to the work order labour table.
        Return SysVar.TWOLabTable
    End Function

    Private Function FindHead() As Boolean
        ' Positions the header table on the document; LoadLines, btnAdd_Click and PostDocTots read
        ' header fields only after this succeeds.
        If lWO Then Return SysVar.TWOrderTable.Find("ORDERNUM:" & nDoc, "WORDER_ORDERNUM", False, False)
        Return SysVar.TEstimateTable.Find("ESTNUM:" & nDoc, "ESTIMATE_ESTNUM", False, False)
    End Function

    Private Sub DocLines_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        tLine = LineTable()
        tHead = IIf(lWO, SysVar.TWOrderTable, SysVar.TEstimateTable)
        Dim cLab As String = IIf(SysFunc.RetIsItUS(), "Labor", "Labour")
        Me.Text = IIf(lWO, "Work Order ", "Estimate ") & Str(nDoc).Trim & " - " & IIf(lParts, "Parts", cLab) & " Detail"
        lblCode.Text = IIf(lParts, "Part No.:", cLab & " Code:")
        lblQty.Text = IIf(lParts, "Qty:", "Hours:")
        ' Parts take whole quantities because Qty is stored as Int64; hours keep two decimals.
        NudQty.DecimalPlaces = IIf(lParts, 0, 2)
        ToolTip.SetToolTip(txtCode, IIf(lParts, "Enter Part Number to add", "Enter " & cLab & " Code to add"))
        ToolTip.SetToolTip(NudQty, IIf(lParts, "Enter Quantity", "Enter Hours"))
        ToolTip.SetToolTip(btnAdd, "Add the line")
        ToolTip.SetToolTip(btnDelete, "Delete the selected line")
        ToolTip.SetToolTip(btnOK, "Close and Exit")
        btnTotals.Visible = lWO
        If cMode = "VIEW" Then
            ' The grid, OK and Totals stay visible, so VIEW still shows lines and totals.
            For Each ctl As Control In New Control() {lblCode, txtCode, lblQty, NudQty, btnAdd, btnDelete}
                ctl.Visible = False
            Next
        End If
        LoadLines()
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub DocLines_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        ' Enter is swallowed and sent on as Tab, moving focus to the next control.
        If e.KeyChar = Chr(13) Then
            e.Handled = True
            SendKeys.Send("{Tab}")
        End If
    End Sub

    ''' <summary>
    ''' Column order matters: 0 (DetId) is hidden and read by btnDelete_Click, 1 and 2 appear in its
    ''' prompt, and 3 to 7 are formatted as numbers.
    ''' </summary>
    Private Sub LoadLines()
        Dim dt As New DataTable
        dt.Columns.Add("DetId", GetType(Long))
        dt.Columns.Add(IIf(lParts, "Part No.", "Code"), GetType(String))
        dt.Columns.Add("Description", GetType(String))
        dt.Columns.Add(IIf(lParts, "Qty", "Hours"), GetType(Double))
        dt.Columns.Add("Each", GetType(Double))
        dt.Columns.Add("Price", GetType(Double))
        dt.Columns.Add("Taxes", GetType(Double))
        dt.Columns.Add("Total", GetType(Double))
        Dim nTot As Double = 0
        ' The index is the kind plus key, e.g. "WOPART_ORDERNUM"; it is made active so Next walks
        ' the lines in key order.
        tLine.ActiveIndex = cKind & "_" & cKeyCol.ToUpper
        If tLine.Find(cKeyCol.ToUpper & ":" & nDoc, cKind & "_" & cKeyCol.ToUpper, False, False) Then
            ' Stops at the first row of another document or at the end of the table.
            Do While DBFOpen.GetInt64Data(tLine, cKeyCol) = nDoc And Not tLine.EndOfTable
                ' Taxes are derived as line total minus price, e.g. price 120.00 and total 126.00
                ' give 6.00.
                dt.Rows.Add(DBFOpen.GetInt64Data(tLine, "DetId"), DBFOpen.GetStrData(tLine, cCodeCol).ToString.Trim, DBFOpen.GetStrData(tLine, "Descript").ToString.Trim,
                            DBFOpen.GetDoubleData(tLine, cQtyCol), DBFOpen.GetDoubleData(tLine, "Each"), DBFOpen.GetDoubleData(tLine, "Price"),
                            DBFOpen.GetDoubleData(tLine, cTotCol) - DBFOpen.GetDoubleData(tLine, "Price"), DBFOpen.GetDoubleData(tLine, cTotCol))
                nTot = nTot + DBFOpen.GetDoubleData(tLine, cTotCol)
                tLine.Next()
            Loop
        End If
        DgvLines.DataSource = dt
        DgvLines.Columns(0).Visible = False
        For i As Integer = 3 To 7
            ' The quantity shows as "0.##" (2 as "2", 2.5 as "2.5"); the money columns show two
            ' decimals.
            DgvLines.Columns(i).DefaultCellStyle.Format = IIf(i = 3, "0.##", "###,###,##0.00")
            DgvLines.Columns(i).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Next
        DgvLines.Columns(2).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
        lblTotal.Text = "Lines: " & dt.Rows.Count & "    Total with taxes: " & Format(nTot, "$###,###,##0.00")
        ' The header total also counts shop supplies and their taxes (see PostDocTots), so it can
        ' differ from the sum of the lines.
        If FindHead() Then lblTotal.Text = lblTotal.Text & "    " & IIf(lWO, "Work Order", "Estimate") & " Total: " & Format(DBFOpen.GetDoubleData(tHead, "Total"), "$###,###,##0.00")
    End Sub

    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOK.Click
        DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub btnTotals_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnTotals.Click
        ' Only reachable for work orders, since the button is hidden for estimates.
        Dim Tot As New WOTot(nDoc)
        Tot.ShowDialog(Me)
        Tot.Dispose()
    End Sub

    Private Sub btnAdd_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        Dim cCode As String = txtCode.Text.ToString.Trim.ToUpper
        Dim nQty As Double = NudQty.Value
        If cCode.Length = 0 Then
            MsgBox("Please Enter " & lblCode.Text.Replace(":", "") & " to add.", MsgBoxStyle.Critical, Me.Text)
            txtCode.Focus()
            Exit Sub
        End If
        ' NudQty.Value is converted to Double here; zero and negative quantities are refused
        ' before anything is written.
        If nQty <= 0 Then
            MsgBox("Please Enter " & lblQty.Text.Replace(":", "") & " greater than zero.", MsgBoxStyle.Critical, Me.Text)
            NudQty.Focus()
            Exit Sub
        End If
        ' Without its header row the line is silently not added.
        If Not FindHead() Then Exit Sub
        Dim dDate As Date = Now.Date
        Dim cDateCol As String = IIf(lWO, "OrdDate", "EstDate")
        ' Tax rates follow the header date; a null date falls back to today.
        If Not tHead.Get(cDateCol).IsNull Then dDate = CDate(tHead.Get(cDateCol).Value)
        Dim lHeadPst As Boolean = DBFOpen.GetBooleanData(tHead, "ChgPst")
        Dim lFleet, lFleetGst, lFleetPst As Boolean
        ' With no customer, or one not on file, the part keeps its base Price and the header's tax
        ' settings.
        Dim cPriceList As String = "PRICE 1"
        Dim cCust As String = DBFOpen.GetStrData(tHead, "Cust_Id").ToString.Trim.ToUpper
        If cCust.Length > 0 AndAlso SysVar.TCustomerTable.Find("CUST_ID:" & SysFunc.PrepareStr(SysFunc.FillInSpace(cCust, 20)), "CUSTOMER_CUSTID", False, False) Then
            lFleet = DBFOpen.GetBooleanData(SysVar.TCustomerTable, "FleetCust")
            lFleetGst = DBFOpen.GetBooleanData(SysVar.TCustomerTable, "FLEETGST")
            lFleetPst = DBFOpen.GetBooleanData(SysVar.TCustomerTable, "FLEETPST")
            cPriceList = DBFOpen.GetStrData(SysVar.TCustomerTable, "SetPrice").ToString.Trim
        End If
        Dim tCode As VistaDB.DDA.IVistaDBTable = IIf(lParts, SysVar.TPartsTable, SysVar.TLabourTable)
        ' The code is upper-cased and padded to 20 for the PARTS_PARTNO or LABOUR_LABNO key.
        If Not tCode.Find(cCodeCol.ToUpper & ":" & SysFunc.PrepareStr(SysFunc.FillInSpace(cCode, 20)), IIf(lParts, "PARTS_PARTNO", "LABOUR_LABNO"), False, False) Then
            MsgBox(lblCode.Text.Replace(":", "") & " " & cCode & " Not on file.", MsgBoxStyle.Critical, Me.Text)
            txtCode.Focus()
            Exit Sub
        End If
        Dim nEach As Double = DBFOpen.GetDoubleData(tCode, "Price")
        ' Labour charges PST as the header does and GST always; its other taxes stay False.
        Dim lChgPst As Boolean = lHeadPst
        Dim lChgGst As Boolean = True
        Dim lTax1, lTax2 As Boolean
        If lParts Then
            ' A part charges PST only when both the part and the header charge it.
            lChgPst = DBFOpen.GetBooleanData(tCode, "ChgPst") And lHeadPst
            lTax1 = DBFOpen.GetBooleanData(tCode, "ChgOtherTax1")
            lTax2 = DBFOpen.GetBooleanData(tCode, "ChgOtherTax2")
            ' The fleet price wins over any price list; the list name must equal "PRICE 2" or
            ' "PRICE 3" exactly, otherwise Price stays.
            If lFleet Then
                nEach = DBFOpen.GetDoubleData(tCode, "FleetPrice")
            ElseIf cPriceList = "PRICE 2" Then
                nEach = DBFOpen.GetDoubleData(tCode, "Price2")
            ElseIf cPriceList = "PRICE 3" Then
                nEach = DBFOpen.GetDoubleData(tCode, "Price3")
            End If
        End If
        ' Fleet customers take their own tax settings unless the part or labour code overrides them.
        If lFleet And Not DBFOpen.GetBooleanData(tCode, "OVERRIDETAX") Then
            lChgPst = lFleetPst
            lChgGst = lFleetGst
        End If
        ' Only for parts: OVERRIDETAX takes the part's own PST and GST flags, replacing both the
        ' fleet and the header settings.
        If lParts AndAlso DBFOpen.GetBooleanData(tCode, "OVERRIDETAX") Then
            lChgPst = DBFOpen.GetBooleanData(tCode, "ChgPst")
            lChgGst = DBFOpen.GetBooleanData(tCode, "ChgGst")
        End If
        ' Example: 1.5 hours at 80.00 gives 120.00; each tax is rounded on its own, so a rate of
        ' 0.05 gives GST of 6.00.
        Dim nPrice As Double = System.Math.Round(nQty * nEach, 2)
        Dim nTax1 As Double = IIf(lTax1, System.Math.Round(SysFunc.CalcOtherTax("TAX1", nPrice, nQty), 2), 0.0)
        Dim nTax2 As Double = IIf(lTax2, System.Math.Round(SysFunc.CalcOtherTax("TAX2", nPrice, nQty), 2), 0.0)
        Dim nGst As Double = IIf(lChgGst, System.Math.Round(nPrice * SysFunc.GetGSTPercent(dDate), 2), 0.0)
        Dim nPst As Double = IIf(lChgPst, System.Math.Round(nPrice * SysFunc.GetPSTPercent(dDate), 2), 0.0)

        tLine.Insert()
        ' Work order parts take their DetId from ReturnInvPartId; the other kinds take it from
        ' NextId on their own DETID index.
        tLine.PutInt64("DetId", If(cKind = "WOPART", SysFunc.ReturnInvPartId(), SysFunc.NextId(cKind, cKind & "_DETID", "DetId")))
        tLine.PutInt64(cKeyCol, nDoc)
        tLine.PutString(cCodeCol, cCode)
        tLine.PutString("Descript", DBFOpen.GetStrData(tCode, "Descript").ToString.Trim)
        tLine.PutDouble("Each", nEach)
        ' Parts store the quantity as a whole number, hours as a decimal.
        If lParts Then tLine.PutInt64("Qty", CLng(nQty)) Else tLine.PutDouble("Hours", nQty)
        tLine.PutDouble("Price", nPrice)
        ' The stored total sums the already rounded amounts, e.g. 120.00 + 6.00 + 0 + 0 + 0 =
        ' 126.00, and LoadLines reads this column back.
        tLine.PutDouble(cTotCol, System.Math.Round(nPrice + nGst + nPst + nTax1 + nTax2, 2))
        tLine.PutDouble("Gst", nGst)
        tLine.PutDouble("Pst", nPst)
        tLine.PutDouble("OtherTax1", nTax1)
        tLine.PutDouble("OtherTax2", nTax2)
        tLine.PutBoolean("ChgPst", lChgPst)
        tLine.PutBoolean("ChgGst", lChgGst)
        tLine.PutBoolean("ChgOtherTax1", lTax1)
        tLine.PutBoolean("ChgOtherTax2", lTax2)
        ' Labour lines store their price as PstAmt.
        If Not lParts Then tLine.PutDouble("PstAmt", nPrice)
        If cKind = "WOPART" Then
            tLine.PutDouble("Cost", DBFOpen.GetDoubleData(tCode, "Cost"))
            tLine.PutDouble("PSTAmt", 0.0)
            tLine.PutDateTime("WODate", dDate.Date)
            ' Rates are stored as of the header date, beside the amounts computed from them.
            tLine.PutDouble("PstPer", SysFunc.GetPSTPercent(dDate))
            tLine.PutDouble("GstPer", SysFunc.GetGSTPercent(dDate))
            tLine.PutString("PartGroup", " ")
            tLine.PutBoolean("WarrantyReplacement", False)
            tLine.PutNull("WarrantyToDate")
            tLine.PutDouble("WarrantyCost", 0)
            tLine.PutInt64("WarrantyInvoice", 0)
        End If
        If lWO Then
            ' Work order lines record who changed them and when.
            tLine.PutString("UserId", SysVar.iUserId.ToString.Trim)
            tLine.PutDateTime("ChgDate", Now)
        End If
        tLine.Post()
        ' The new row is unlocked once it is posted.
        tLine.Unlock(tLine.CurrentRow.RowId)
        ' Parts on a work order leave stock when they are added, as the parts of a labour code do.
        If cKind = "WOPART" Then UpdateStock(cCode, CLng(nQty))
        ' Called before PostDocTots, so the header totals are taken after it returns.
        If cKind = "WOLAB" Then EstToInv.LabourPartToInvWo(nDoc, cCode, "WO")
        PostDocTots(lWO, nDoc)
        txtCode.Clear()
        ' The entry is reset to quantity 1 and the grid is reloaded, so the new line and totals
        ' show at once.
        NudQty.Value = 1
        LoadLines()
        txtCode.Focus()
    End Sub

    Private Sub btnDelete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        If DgvLines.CurrentRow Is Nothing Then
            MsgBox("Please select the line to delete.", MsgBoxStyle.Critical, Me.Text)
            Exit Sub
        End If
        ' The hidden DetId column identifies the row; the shown text is used only for the prompt.
        Dim nDet As Long = CLng(DgvLines.CurrentRow.Cells(0).Value)
        If MsgBox("Delete " & DgvLines.CurrentRow.Cells(1).Value.ToString & " " & DgvLines.CurrentRow.Cells(2).Value.ToString & "?", MsgBoxStyle.YesNo, Me.Text) = MsgBoxResult.No Then Exit Sub
        ' Relocates the row by its DetId index, e.g. "WOLAB_DETID"; if it is gone, nothing
        ' happens.
        If Not tLine.Find("DETID:" & nDet, cKind & "_DETID", False, False) Then Exit Sub
        ' If the row cannot be locked, no stock or total changes.
        If Not DBFOpen.LockRecord(tLine, Me.Text) Then Exit Sub
        ' Stock goes back with a negative quantity, read from the row before it is deleted.
        If cKind = "WOPART" Then UpdateStock(DBFOpen.GetStrData(tLine, "PartNo").ToString.Trim, -DBFOpen.GetInt64Data(tLine, "Qty"))
        tLine.Delete()
        ' Totals are recomputed after the delete, so they no longer count the line.
        PostDocTots(lWO, nDoc)
        LoadLines()
    End Sub

    ''' <summary>
    ''' Takes nQty of the part out of stock (a negative nQty puts it back): Qty falls and QtyOut
    ''' rises by nQty.
    ''' </summary>
    Private Sub UpdateStock(ByVal cPartNo As String, ByVal nQty As Long)
        ' A blank part number changes nothing, and an unknown part or a failed lock also leaves
        ' stock as it was.
        If cPartNo.Length = 0 Then Exit Sub
        If SysVar.TPartsTable.Find("PARTNO:" & SysFunc.PrepareStr(SysFunc.FillInSpace(cPartNo, 20)), "PARTS_PARTNO", False, False) Then
            If DBFOpen.LockRecord(SysVar.TPartsTable, "Parts Inventory record") Then
                ' Example: Qty 10 and QtyOut 2 with nQty 3 become 7 and 5; nQty -3 turns them back
                ' into 10 and 2.
                SysVar.TPartsTable.PutInt64("Qty", DBFOpen.GetInt64Data(SysVar.TPartsTable, "Qty") - nQty)
                SysVar.TPartsTable.PutInt64("QtyOut", DBFOpen.GetInt64Data(SysVar.TPartsTable, "QtyOut") + nQty)
                SysVar.TPartsTable.Post()
                SysVar.TPartsTable.Unlock(SysVar.TPartsTable.CurrentRow.RowId)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Recomputes the header of work order (lWO) or estimate nNum from its part and labour lines:
    ''' parts, labour, shop supplies, subtotal, taxes and total. Supplies follow SupYn: a rate of
    ''' labour (or of parts and labour) capped at the maximum; with SupYn off a positive amount
    ''' already entered is kept.
    ''' </summary>
    Friend Shared Sub PostDocTots(ByVal lWO As Boolean, ByVal nNum As Long)
        Dim tH As VistaDB.DDA.IVistaDBTable = IIf(lWO, SysVar.TWOrderTable, SysVar.TEstimateTable)
        Dim cKey As String = IIf(lWO, "ORDERNUM", "ESTNUM")
        Dim cPre As String = IIf(lWO, "WO", "EST")
        If Not tH.Find(cKey & ":" & nNum, IIf(lWO, "WORDER_ORDERNUM", "ESTIMATE_ESTNUM"), False, False) Then Exit Sub
        Dim dDate As Date = Now.Date
        Dim cDateCol As String = IIf(lWO, "OrdDate", "EstDate")
        If Not tH.Get(cDateCol).IsNull Then dDate = CDate(tH.Get(cDateCol).Value)
        ' nSum(0) sums parts prices and nSum(1) labour prices; the four tax sums run across both
        ' tables.
        Dim nSum(1), nGst, nPst, nTax1, nTax2 As Double
        Dim i As Integer = 0
        For Each t As VistaDB.DDA.IVistaDBTable In New VistaDB.DDA.IVistaDBTable() {IIf(lWO, SysVar.TWOPartTable, SysVar.TEstPartTable), IIf(lWO, SysVar.TWOLabTable, SysVar.TEstLabTable)}
            ' i is 0 for the parts table and 1 for labour, giving indexes such as
            ' "WOPART_ORDERNUM" or "ESTLAB_ESTNUM".
            Dim cIdx As String = cPre & IIf(i = 0, "PART_", "LAB_") & cKey
            t.ActiveIndex = cIdx
            If t.Find(cKey & ":" & nNum, cIdx, False, False) Then
                Do While DBFOpen.GetInt64Data(t, cKey) = nNum And Not t.EndOfTable
                    nSum(i) = nSum(i) + DBFOpen.GetDoubleData(t, "Price")
                    nGst = nGst + DBFOpen.GetDoubleData(t, "Gst")
                    nPst = nPst + DBFOpen.GetDoubleData(t, "Pst")
                    nTax1 = nTax1 + DBFOpen.GetDoubleData(t, "OtherTax1")
                    nTax2 = nTax2 + DBFOpen.GetDoubleData(t, "OtherTax2")
                    t.Next()
                Loop
            End If
            i = i + 1
        Next
        Dim nParts As Double = System.Math.Round(nSum(0), 2)
        Dim nLab As Double = System.Math.Round(nSum(1), 2)
        Dim nSup As Double = 0.0
        ' The header is found again before its SupYn and Supplies fields are read.
        tH.Find(cKey & ":" & nNum, IIf(lWO, "WORDER_ORDERNUM", "ESTIMATE_ESTNUM"), False, False)
        If DBFOpen.GetBooleanData(tH, "SupYn") Then
            ' Example: parts 100.00, labour 200.00 and a rate of 0.05 give 10.00 when only labour
            ' counts, 15.00 otherwise; with a maximum of 12.00 the 15.00 becomes 12.00.
            nSup = IIf(SysFunc.GetSupplyLabour(), nLab, nParts + nLab) * SysFunc.GetSupRate()
            If nSup > SysFunc.GetMaxSupDoll() Then nSup = SysFunc.GetMaxSupDoll()
        ElseIf DBFOpen.GetDoubleData(tH, "Supplies") > 0.0 Then
            nSup = DBFOpen.GetDoubleData(tH, "Supplies")
        End If
        nSup = System.Math.Round(nSup, 2)
        ' Supplies always carry GST but carry PST only when the header charges PST, both at the
        ' header-date rates.
        nGst = System.Math.Round(nGst + nSup * SysFunc.GetGSTPercent(dDate), 2)
        If DBFOpen.GetBooleanData(tH, "ChgPst") Then nPst = nPst + nSup * SysFunc.GetPSTPercent(dDate)
        nPst = System.Math.Round(nPst, 2)
        nTax1 = System.Math.Round(nTax1, 2)
        nTax2 = System.Math.Round(nTax2, 2)
        ' If the header cannot be locked, the totals are not written.
        If DBFOpen.LockRecord(tH, IIf(lWO, "Work Order Header Record", "Estimates Header Record")) Then
            tH.PutDouble("Parts", nParts)
            tH.PutDouble("Labour", nLab)
            tH.PutDouble("Supplies", nSup)
            tH.PutDouble("SubTot", System.Math.Round(nParts + nLab + nSup, 2))
            tH.PutDouble("Gst", nGst)
            tH.PutDouble("Pst", nPst)
            tH.PutDouble("OtherTax1", nTax1)
            tH.PutDouble("OtherTax2", nTax2)
            ' Example: 100 + 200 + 10 + GST 15.50 + PST 0 + 0 + 0 gives 325.50.
            tH.PutDouble("Total", System.Math.Round(nParts + nLab + nSup + nGst + nPst + nTax1 + nTax2, 2))
            If lWO Then
                tH.PutString("UserId", SysVar.iUserId.ToString.Trim)
                tH.PutDateTime("ChgDate", Now)
            End If
            tH.Post()
            tH.Unlock(tH.CurrentRow.RowId)
        End If
    End Sub
End Class
