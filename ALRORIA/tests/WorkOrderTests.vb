''' <summary>
''' The work-order jobs as a user meets them: FrmMain's Work Order menu on the sample file.
''' </summary>
Public Class WorkOrderTests

    ''' <summary>Adds lines through the parts or labour dialog: code, quantity, Add; then OK.</summary>
    Private Shared Sub AddLines(ByVal d As DocLines, ParamArray lines() As Object)
        ' Walks the ParamArray two items at a time as code/quantity pairs, so ("OIL", 1) makes one
        ' line and ("BD-200", 1, "BAT-31", 2) makes two; an odd count would leave lines(i + 1)
        ' past the end.
        For i As Integer = 0 To lines.Length - 1 Step 2
            ' Each item is an Object, so the code is converted to text and the quantity to the
            ' up-down's value by Visual Basic's implicit conversion.
            d.txtCode.Text = lines(i)
            d.NudQty.Value = lines(i + 1)
            ' Each pair is added on its own before the next is typed, so a refused pair only
            ' brings up its message and the loop goes on with the next pair.
            d.btnAdd.PerformClick()
        Next
        ' OK is pressed once, after the last pair, to close the dialog with all its lines.
        d.btnOK.PerformClick()
    End Sub

    ''' <summary>Opens a new work order for BAKER with a two-line request, from the work-order screen.</summary>
    Friend Shared Sub NewOrder(ByVal w As FrmWO, ByVal cCust As String)
        ' Both dialog answers are registered before the menu click that opens them. The header
        ' dialog is answered first, with the id as given and the company formed from it, e.g.
        ' "ACME" gives "ACME CO".
        Ui.Answer(Of EditWD)(Sub(d)
                                 d.txtCust_Id.Text = cCust
                                 d.txtCompany.Text = cCust & " CO"
                                 d.btnSave.PerformClick()
                             End Sub)
        ' The request dialog's answer puts two job lines in one text box, split by vbCrLf. The
        ' first line, "REPLACE FRONT BRAKES", is what the first test later reads back from the
        ' detail table.
        Ui.Answer(Of WODet)(Sub(d)
                                d.txtJobs.Text = "REPLACE FRONT BRAKES" & vbCrLf & "CHANGE OIL"
                                d.btnSave.PerformClick()
                            End Sub)
        ' The new order's number is read by callers from SysVar.iWorkOrderNum straight after this
        ' click returns.
        w.mnuWONew.PerformClick()
    End Sub

    ''' <summary>
    ''' Positions the work-order table on the order through index WORDER_ORDERNUM with a key such as
    ''' "ORDERNUM:500". It fails the test if no row is found, and otherwise returns the named column
    ''' of that row as a Double.
    ''' </summary>
    Private Shared Function Head(ByVal nWO As Long, ByVal cCol As String) As Double
        Assert.True(SysVar.TWOrderTable.Find("ORDERNUM:" & nWO, "WORDER_ORDERNUM", False, False))
        Return DBFOpen.GetDoubleData(SysVar.TWOrderTable, cCol)
    End Function

    <Fact>
    Public Sub NewWorkOrderWithRequestPartsAndLabour()
        ' Starts the sample file, opens a new order for BAKER, and adds parts and labour. It then
        ' checks the totals on screen, the money columns of the order header, the first request
        ' line and the part stock.
        Ui.Run(Sub()
                   Dim m As FrmMain = Ui.StartOn("SAMPLE.VDB5")
                   ' Both values are set inside the work-order screen's answer and read after the
                   ' menu click that runs it returns, so they are declared out here.
                   Dim nWO As Long = 0
                   Dim cTotal As String = ""
                   Ui.Answer(Of FrmWO)(Sub(w)
                                           NewOrder(w, "BAKER")
                                           nWO = SysVar.iWorkOrderNum
                                           Assert.Equal(CStr(nWO), w.lblOrderNum.Text)
                                           Assert.Equal("BAKER", w.lblCust_Id.Text)
                                           ' A blank code, an unknown part, then two parts.
                                           Ui.Answer(Of WOPart)(Sub(d) AddLines(d, "", 1, "NOPART", 1, "BD-200", 1, "BAT-31", 2))
                                           ' Two OK answers, one for each message raised by the
                                           ' blank code and by the unknown part. Two parts are
                                           ' then kept.
                                           Ui.AnswerBox("OK")
                                           Ui.AnswerBox("OK")
                                           w.mnuWOParts.PerformClick()
                                           ' The totals answer is registered inside the labour
                                           ' answer because the totals window is opened from the
                                           ' labour dialog's Totals button.
                                           Ui.Answer(Of WOLab)(Sub(d)
                                                                   ' The totals window shows the order's totals after the line.
                                                                   Ui.Answer(Of WOTot)(Sub(t)
                                                                                           cTotal = t.lblTotal.Text
                                                                                           t.Close()
                                                                                       End Sub)
                                                                   d.txtCode.Text = "SHOP"
                                                                   ' A fractional quantity: 1.5 hours at 120 gives the
                                                                   ' 180.00 of labour checked below.
                                                                   d.NudQty.Value = 1.5
                                                                   d.btnAdd.PerformClick()
                                                                   d.btnTotals.PerformClick()
                                                                   d.btnOK.PerformClick()
                                                               End Sub)
                                           w.mnuWOLabour.PerformClick()
                                           w.mnuWOExit.PerformClick()
                                       End Sub)
                   m.mnuWorkOrder.PerformClick()
                   ' The total is read from the totals window: 618.90 parts + 180.00 labour =
                   ' 798.90, plus GST 39.95 and PST 47.93, gives $886.78.
                   Assert.Equal("$886.78", cTotal)
                   ' Both refused lines must have shown a box with the parts-detail caption for
                   ' this order, and no other box may have been recorded.
                   Assert.Equal({"Work Order " & nWO & " - Parts Detail", "Work Order " & nWO & " - Parts Detail"}, Ui.Seen)
                   ' Parts 219 + 2 x 199.95, labour 1.5 x 120; GST 5 %, PST 6 % on each line.
                   Assert.Equal(618.9, Head(nWO, "Parts"), 2)
                   Assert.Equal(180.0, Head(nWO, "Labour"), 2)
                   ' 5 % of 798.90 is 39.945, which matches 39.95 to two places.
                   Assert.Equal(39.95, Head(nWO, "Gst"), 2)
                   ' 6 % of 798.90 is 47.934, which matches 47.93 to two places.
                   Assert.Equal(47.93, Head(nWO, "Pst"), 2)
                   Assert.Equal(886.78, Head(nWO, "Total"), 2)
                   ' The active index is set before the Find, and Find is given the same index
                   ' name. The first detail row found for the order must hold the first request
                   ' line.
                   SysVar.TWordDetTable.ActiveIndex = "WORDDET_ORDERNUM"
                   Assert.True(SysVar.TWordDetTable.Find("ORDERNUM:" & nWO, "WORDDET_ORDERNUM", False, False))
                   Assert.Equal("REPLACE FRONT BRAKES", DBFOpen.GetStrData(SysVar.TWordDetTable, "JobDet").ToString.Trim)
                   ' The parts left stock.
                   Assert.True(SysVar.TPartsTable.Find("PARTNO:'BAT-31'", "PARTS_PARTNO", False, False))
                   ' BAT-31 was added with quantity 2, and its stock must now read 4.
                   Assert.Equal(4L, DBFOpen.GetInt64Data(SysVar.TPartsTable, "Qty"))
                   ' Closes the program inside Ui.Run, as every test here does after its checks.
                   Ui.ExitProgram(m)
               End Sub)
    End Sub

    <Fact>
    Public Sub AMakeAddedFromTheOrderHeaderJoinsItsList()
        ' Opens the header of a new order, adds a make from the header's make button, and checks
        ' that the header's make list grew by exactly one.
        Ui.Run(Sub()
                   Dim m As FrmMain = Ui.StartOn("SAMPLE.VDB5")
                   Dim nBefore, nAfter As Integer
                   Ui.Answer(Of FrmWO)(Sub(w)
                                           Ui.Answer(Of EditWD)(Sub(d)
                                                                    ' The list is counted while the header dialog is
                                                                    ' still open, before the make screen is used.
                                                                    nBefore = d.C1CMake.ListCount
                                                                    Ui.Answer(Of FrmTrMake)(Sub(t)
                                                                                                Ui.Answer(Of EditTable)(Sub(e)
                                                                                                                            ' The make field is found by control name, searching
                                                                                                                            ' nested containers, and the first match is taken.
                                                                                                                            ' An empty result would throw here.
                                                                                                                            e.Controls.Find("ctlMAKE", True)(0).Text = "ZEDMOBILE"
                                                                                                                            e.btnSave.PerformClick()
                                                                                                                        End Sub)
                                                                                                ' The editor answer above is consumed by this Add
                                                                                                ' click. Exit then closes the make screen and
                                                                                                ' returns to the header.
                                                                                                t.btnAdd.PerformClick()
                                                                                                t.BtnExit.PerformClick()
                                                                                            End Sub)
                                                                    d.btnMake.PerformClick()
                                                                    ' The count is taken again after the make screen has
                                                                    ' closed, still in the same header dialog.
                                                                    nAfter = d.C1CMake.ListCount
                                                                    ' Cancel closes the header, so only the make list is
                                                                    ' checked, not a saved order.
                                                                    d.btnCancel.PerformClick()
                                                                End Sub)
                                           w.mnuWONew.PerformClick()
                                           w.mnuWOExit.PerformClick()
                                       End Sub)
                   m.mnuWorkOrder.PerformClick()
                   ' The new make must join the list once: before + 1, not more.
                   Assert.Equal(nBefore + 1, nAfter)
                   Ui.ExitProgram(m)
               End Sub)
    End Sub

    <Fact>
    Public Sub SuppliesPrintBrowseFindAndInvoiceAWorkOrder()
        ' One order runs from labour, customer edit, shop supplies, print preview, browsing,
        ' search, deductible and insured, to invoicing. The stored invoice rows are then checked
        ' against the order.
        Ui.Run(Sub()
                   Dim m As FrmMain = Ui.StartOn("SAMPLE.VDB5")
                   ' All four values are filled inside the screen's answer and read after the menu
                   ' click returns.
                   Dim nFirst, nWO, nInv As Long, cDue As String = Nothing
                   Ui.Answer(Of FrmWO)(Sub(w)
                                           ' Two orders are made so Previous and Next have
                                           ' somewhere to go. The ACME one comes first, and the
                                           ' BAKER one is where the work is done.
                                           NewOrder(w, "ACME")
                                           nFirst = SysVar.iWorkOrderNum
                                           NewOrder(w, "BAKER")
                                           nWO = SysVar.iWorkOrderNum
                                           Ui.Answer(Of WOLab)(Sub(d) AddLines(d, "OIL", 1))
                                           w.mnuWOLabour.PerformClick()
                                           Ui.Answer(Of CustEdit)(Sub(c)
                                                                      ' The contact is changed through the customer screen
                                                                      ' opened from the order. The label on the order must
                                                                      ' show it at once.
                                                                      c.Controls.Find("ctlCONTACT", True)(0).Text = "ZOE"
                                                                      c.btnSave.PerformClick()
                                                                  End Sub)
                                           w.mnuWOEditCustomer.PerformClick()
                                           Assert.Equal("ZOE", w.lblContact.Text)
                                           ' Shop supplies typed in: a word is refused, 12.50 is kept.
                                           Ui.Answer(Function(f) f.GetType().Name <> "MessageBoxForm", Sub(f) TypeIn(f, "ABC"))
                                           Ui.AnswerBox("OK")
                                           w.mnuWOEditShopSupplies.PerformClick()
                                           ' Typing 12.50 after the refusal is checked later as
                                           ' 12.5 in the Supplies column.
                                           Ui.Answer(Function(f) f.GetType().Name <> "MessageBoxForm", Sub(f) TypeIn(f, "12.50"))
                                           w.mnuWOEditShopSupplies.PerformClick()
                                           Ui.Answer(Of PrWO)(Sub(p) p.btnPreview.PerformClick())
                                           Ui.Answer(Of PreviewNew)(Sub(p)
                                                                        ' The preview must have built at least one page
                                                                        ' before it is closed.
                                                                        Assert.True(p.C1PInv.Document.PageCount > 0)
                                                                        p.Close()
                                                                    End Sub)
                                           Ui.Answer(Of PrWO)(Sub(p) p.BtnExit.PerformClick())
                                           w.mnuWOPrintWORequest.PerformClick()
                                           ' Previous from the newest order shows the ACME order,
                                           ' and Next returns to the BAKER order.
                                           w.mnuWOPrevious.PerformClick()
                                           Assert.Equal(CStr(nFirst), w.lblOrderNum.Text)
                                           w.mnuWONext.PerformClick()
                                           Assert.Equal(CStr(nWO), w.lblOrderNum.Text)
                                           Ui.Answer(Of WOSch)(Sub(s)
                                                                   ' The second search choice with "AC" must land on
                                                                   ' the ACME order, as the check after the menu click
                                                                   ' shows.
                                                                   s.CmbBy.SelectedIndex = 1
                                                                   s.txtSch.Text = "AC"
                                                                   s.btnFind.PerformClick()
                                                                   s.btnOK.PerformClick()
                                                               End Sub)
                                           w.mnuWOFindWOSch.PerformClick()
                                           Assert.Equal(CStr(nFirst), w.lblOrderNum.Text)
                                           ' Quick search: a number not on file is refused and the order shown stays.
                                           Ui.Answer(Function(f) f.GetType().Name <> "MessageBoxForm", Sub(f) TypeIn(f, "9999"))
                                           Ui.AnswerBox("OK")
                                           w.mnuWOFindQuickSearch.PerformClick()
                                           Assert.Equal(CStr(nFirst), w.lblOrderNum.Text)
                                           ' A valid number typed into the quick search moves to
                                           ' that order.
                                           Ui.Answer(Function(f) f.GetType().Name <> "MessageBoxForm", Sub(f) TypeIn(f, CStr(nWO)))
                                           w.mnuWOFindQuickSearch.PerformClick()
                                           Assert.Equal(CStr(nWO), w.lblOrderNum.Text)
                                           Ui.Answer(Of EditTable)(Sub(ed)
                                                                       ' These two fields are checked later on the invoice
                                                                       ' row, not on the order.
                                                                       ed.Controls.Find("ctlDEDUCTIBLE", True)(0).Text = "250"
                                                                       ed.Controls.Find("ctlINSURED", True)(0).Text = "JANE DOE"
                                                                       ed.btnSave.PerformClick()
                                                                   End Sub)
                                           w.mnuWODeductibleInsured.PerformClick()
                                           ' Invoice it, open the invoice, then a second try is refused.
                                           Ui.AnswerBox("Yes")
                                           Ui.AnswerBox("Yes")
                                           Ui.Answer(Of FrmInv)(Sub(i)
                                                                    nInv = CLng(i.lblInvoice.Text)
                                                                    cDue = i.lblDueDate.Text
                                                                    i.Close()
                                                                End Sub)
                                           w.mnuWOToInvoice.PerformClick()
                                           ' After the first conversion the order is marked
                                           ' INVOICED. The second try brings only an OK box.
                                           Assert.Equal("INVOICED", w.lblInvoiced.Text)
                                           Ui.AnswerBox("OK")
                                           w.mnuWOToInvoice.PerformClick()
                                           w.mnuWOExit.PerformClick()
                                       End Sub)
                   m.mnuWorkOrder.PerformClick()
                   ' The typed 12.50 is kept as the order's supplies.
                   Assert.Equal(12.5, Head(nWO, "Supplies"), 2)
                   ' The order header keeps the number of the invoice made from it.
                   Assert.Equal(CDbl(nInv), Head(nWO, "Invoice"))
                   ' Due on its date, as a new invoice with no due date entered.
                   Assert.Equal(Format(Today, "MMM dd, yyyy"), cDue)
                   ' The order total is read first, because the next Find moves to the invoice
                   ' table and the invoice must carry the same total to two places.
                   Dim nTotal As Double = Head(nWO, "Total")
                   Assert.True(SysVar.TInvoiceTable.Find("INVOICE:" & nInv, "INVOICE_INVOICE", False, False))
                   Assert.Equal(nWO, DBFOpen.GetInt64Data(SysVar.TInvoiceTable, "OrderNum"))
                   Assert.Equal(250.0, DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "Deductible"))
                   Assert.Equal("JANE DOE", DBFOpen.GetStrData(SysVar.TInvoiceTable, "Insured").ToString.Trim)
                   Assert.Equal(nTotal, DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "Total"), 2)
                   Assert.True(SysVar.TInvLabTable.Find("INVOICE:" & nInv, "INVLAB_INVOICE", False, False))
                   ' The only labour line entered was OIL, and it must be the first labour row
                   ' found for the invoice.
                   Assert.Equal("OIL", DBFOpen.GetStrData(SysVar.TInvLabTable, "LabNo").ToString.Trim)
                   Assert.True(SysVar.TInvPartTable.Find("INVOICE:" & nInv, "INVPART_INVOICE", False, False))
                   ' No part was entered by hand on this order, yet the first invoice part row
                   ' found must be OF-10.
                   Assert.Equal("OF-10", DBFOpen.GetStrData(SysVar.TInvPartTable, "PartNo").ToString.Trim)
                   Ui.ExitProgram(m)
               End Sub)
    End Sub

    ''' <summary>
    ''' Fills every TextBox placed directly on the form, not inside nested containers, with the same
    ''' text, then presses the form's OK button through Ui.Press.
    ''' </summary>
    Private Shared Sub TypeIn(ByVal f As Form, ByVal cText As String)
        For Each t As TextBox In f.Controls.OfType(Of TextBox)()
            t.Text = cText
        Next
        Ui.Press(f, "OK")
    End Sub

    <Fact>
    Public Sub ShopSuppliesFollowTheRateUntilSwitchedOff()
        Ui.Run(Sub()
                   Dim m As FrmMain = Ui.StartOn("SAMPLE.VDB5")
                   ' Shop supplies at 10 % of parts and labour, at most 25.00.
                   SysVar.TSysValueTable.First()
                   ' The lock must succeed, or the Put calls below would have no held row to
                   ' change.
                   Assert.True(DBFOpen.LockRecord(SysVar.TSysValueTable, "System"))
                   SysVar.TSysValueTable.PutDouble("SupRate", 10)
                   SysVar.TSysValueTable.PutDouble("MaxSupDoll", 25)
                   SysVar.TSysValueTable.PutBoolean("SupLabour", False)
                   ' Post writes the three values before Unlock releases the row by its id. Both
                   ' happen before the work-order screen is opened.
                   SysVar.TSysValueTable.Post()
                   SysVar.TSysValueTable.Unlock(SysVar.TSysValueTable.CurrentRow.RowId)
                   Dim nWO As Long, nWith As Double
                   Ui.Answer(Of FrmWO)(Sub(w)
                                           NewOrder(w, "BAKER")
                                           nWO = SysVar.iWorkOrderNum
                                           Ui.Answer(Of WOLab)(Sub(d) AddLines(d, "OIL", 1))
                                           w.mnuWOLabour.PerformClick()
                                           ' Below the cap the label shows 10 % of parts plus
                                           ' labour, formatted as money; e.g. 80.00 of labour
                                           ' gives $8.00.
                                           Assert.Equal(Format((Head(nWO, "Parts") + Head(nWO, "Labour")) * 0.1, "$###,###,##0.00"), w.lblSupplies.Text)
                                           Ui.Answer(Of WOLab)(Sub(d) AddLines(d, "SHOP", 3))
                                           w.mnuWOLabour.PerformClick()
                                           ' Three SHOP hours push 10 % above 25.00, so the label
                                           ' stops at the cap.
                                           Assert.Equal("$25.00", w.lblSupplies.Text)
                                           ' The total with capped supplies is kept to measure
                                           ' what switching them off removes.
                                           nWith = Head(nWO, "Total")
                                           ' Switching the automatic supplies off in the header takes them and their taxes out.
                                           Ui.Answer(Of EditWD)(Sub(d)
                                                                    d.ChkSupYn.Checked = False
                                                                    d.btnSave.PerformClick()
                                                                End Sub)
                                           ' The header is opened from the menu with the supplies
                                           ' box cleared and saved.
                                           w.mnuWOEditWOHeader.PerformClick()
                                           w.mnuWOExit.PerformClick()
                                       End Sub)
                   m.mnuWorkOrder.PerformClick()
                   Assert.Equal(0.0, Head(nWO, "Supplies"))
                   ' 25.00 plus GST 5 % and PST 6 % of it.
                   Assert.Equal(nWith - 27.75, Head(nWO, "Total"), 2)
                   Ui.ExitProgram(m)
               End Sub)
    End Sub

    <Fact>
    Public Sub WorkOrderDefaultsSetTheNextNumber()
        ' Sets the next order number to 500 in the work-order defaults. The next new order must
        ' take that number.
        Ui.Run(Sub()
                   Dim m As FrmMain = Ui.StartOn("SAMPLE.VDB5")
                   Ui.Answer(Of WODefault)(Sub(d)
                                               ' The legal text is saved along with the number, but
                                               ' only the number is checked.
                                               d.C1NOrderNum.Value = 500
                                               d.txtLegalWo.Text = "PAYMENT ON PICKUP"
                                               d.btnSave.PerformClick()
                                           End Sub)
                   m.mnuSystemWODefault.PerformClick()
                   Ui.Answer(Of FrmWO)(Sub(w)
                                           NewOrder(w, "BAKER")
                                           w.mnuWOExit.PerformClick()
                                       End Sub)
                   m.mnuWorkOrder.PerformClick()
                   ' The order made right after the defaults are saved gets 500, not the number it
                   ' would have had before.
                   Assert.Equal(500L, SysVar.iWorkOrderNum)
                   Ui.ExitProgram(m)
               End Sub)
    End Sub

    <Fact>
    Public Sub DeletingTheThirdLabourLineDeletesThatLine()
        ' Adds three labour lines, deletes the third one from the grid, and checks in the database
        ' that the first two remain.
        Ui.Run(Sub()
                   Dim m As FrmMain = Ui.StartOn("SAMPLE.VDB5")
                   Dim nWO As Long
                   Ui.Answer(Of FrmWO)(Sub(w)
                                           NewOrder(w, "BAKER")
                                           nWO = SysVar.iWorkOrderNum
                                           Ui.Answer(Of WOLab)(Sub(d)
                                                                   For Each c As String In {"SHOP", "DIAG", "BRAKE"}
                                                                       d.txtCode.Text = c
                                                                       d.NudQty.Value = 1
                                                                       d.btnAdd.PerformClick()
                                                                   Next
                                                                   ' Row 2 is the third line, BRAKE, because rows are
                                                                   ' zero-based. Cell 1 is made current so Delete acts
                                                                   ' on that row.
                                                                   d.DgvLines.CurrentCell = d.DgvLines.Rows(2).Cells(1)
                                                                   ' The Yes answer is queued before Delete because the
                                                                   ' deletion asks for confirmation.
                                                                   Ui.AnswerBox("Yes")
                                                                   d.btnDelete.PerformClick()
                                                                   d.btnOK.PerformClick()
                                                               End Sub)
                                           w.mnuWOLabour.PerformClick()
                                           w.mnuWOExit.PerformClick()
                                       End Sub)
                   m.mnuWorkOrder.PerformClick()
                   ' The labour rows for the order are read back by SQL, ordered by DETID, so the
                   ' order follows the detail ids.
                   Dim dt As DataTable = EditTable.SqlTable("SELECT LABNO, DETID FROM WOLAB WHERE ORDERNUM = @N ORDER BY DETID", "@N", nWO)
                   ' Only SHOP and DIAG remain, in entry order.
                   Assert.Equal({"SHOP", "DIAG"}, dt.Rows.Cast(Of DataRow).Select(Function(r) r(0).ToString.Trim))
                   ' The two kept rows must have different detail ids.
                   Assert.NotEqual(dt.Rows(0)(1), dt.Rows(1)(1))
                   Ui.ExitProgram(m)
               End Sub)
    End Sub

    ''' <summary>
    ''' The work order request, printed from its preview, shows the customer and vehicle block once, under the
    ''' CUSTOMER INFORMATION band: the rows its table repeats on later pages stand once on the first.
    ''' </summary>
    <Fact>
    Public Sub TheWorkOrderRequestShowsTheCustomerOnce()
        ' Declared outside Ui.Run so the printed words can be checked after the program has
        ' closed.
        Dim aWords As List(Of KeyValuePair(Of String, Drawing.RectangleF)) = Nothing
        Ui.Run(Sub()
                   Dim m As FrmMain = Ui.StartOn("SAMPLE.VDB5")
                   Ui.Answer(Of FrmWO)(Sub(w)
                                           NewOrder(w, "BAKER")
                                           Ui.Answer(Of PrWO)(Sub(p) p.btnPreview.PerformClick())
                                           Ui.Answer(Of PreviewNew)(Sub(p)
                                                                        ' InvoicePrintTests.Printed runs the preview's Print
                                                                        ' button and returns each printed word with its
                                                                        ' rectangle on the page.
                                                                        aWords = InvoicePrintTests.Printed(Sub() p.C1PInv.ToolBars.File.Print.PerformClick(), "SHELBYVILLE,")
                                                                        p.Close()
                                                                    End Sub)
                                           Ui.Answer(Of PrWO)(Sub(p) p.BtnExit.PerformClick())
                                           w.mnuWOPrintWORequest.PerformClick()
                                           w.mnuWOExit.PerformClick()
                                       End Sub)
                   m.mnuWorkOrder.PerformClick()
                   Ui.ExitProgram(m)
               End Sub)
        ' "Attn:" stands in the customer block, so it must appear exactly once across the
        ' printout.
        Dim aAttn = aWords.Where(Function(w) w.Key = "Attn:").ToList()
        Assert.Single(aAttn)
        ' Page y grows downward, so a top below INFORMATION's bottom puts the block under that
        ' band.
        Assert.True(aAttn(0).Value.Top > aWords.First(Function(w) w.Key = "INFORMATION").Value.Bottom)
    End Sub

    <Fact>
    Public Sub APhoneStoredWithItsLiteralsReadsAsItIsOnTheHeadersAndIsSavedAsDigits()
        ' Stores BAKER's phone with its parentheses, space and dash. The same text must show on a
        ' new order's header, on its re-opened header and on the invoice header.
        Ui.Run(Sub()
                   Dim m As FrmMain = Ui.StartOn("SAMPLE.VDB5")
                   SystemTests.Exec("UPDATE CUSTOMER SET PHONE = '(306) 555-0122' WHERE CUST_ID = 'BAKER'")
                   Dim aShown As New List(Of String)
                   Ui.Answer(Of FrmWO)(Sub(w)
                                           Ui.Answer(Of EditWD)(Sub(d)
                                                                    d.txtCust_Id.Text = "BAKER"
                                                                    ' The phone is read only after the id box has been
                                                                    ' through ReceiptsTests.Leave.
                                                                    ReceiptsTests.Leave(d.txtCust_Id)
                                                                    aShown.Add(d.TdbPhone.Text)
                                                                    d.btnSave.PerformClick()
                                                                End Sub)
                                           ' The request dialog is answered with Save alone,
                                           ' giving an order with no job text.
                                           Ui.Answer(Of WODet)(Sub(d) d.btnSave.PerformClick())
                                           w.mnuWONew.PerformClick()
                                           Ui.Answer(Of EditWD)(Sub(d)
                                                                    aShown.Add(d.TdbPhone.Text)
                                                                    d.btnSave.PerformClick()
                                                                End Sub)
                                           w.mnuWOEditWOHeader.PerformClick()
                                           ' Two Yes answers are queued for the conversion to an
                                           ' invoice.
                                           Ui.AnswerBox("Yes")
                                           Ui.AnswerBox("Yes")
                                           Ui.Answer(Of FrmInv)(Sub(i)
                                                                    ' The invoice header answer sits inside the invoice
                                                                    ' window's answer because it is opened from that
                                                                    ' window's menu.
                                                                    Ui.Answer(Of InvHead)(Sub(h)
                                                                                              aShown.Add(h.TdbPhone.Text)
                                                                                              h.btnCancel.PerformClick()
                                                                                          End Sub)
                                                                    i.mnuInvViewInvoiceHeader.PerformClick()
                                                                    i.Close()
                                                                End Sub)
                                           w.mnuWOToInvoice.PerformClick()
                                           w.mnuWOExit.PerformClick()
                                       End Sub)
                   m.mnuWorkOrder.PerformClick()
                   ' All three headers show the phone as stored, literals kept.
                   Assert.Equal({"(306) 555-0122", "(306) 555-0122", "(306) 555-0122"}, aShown)
                   ' Saved as the customer screen saves a phone: digits only.
                   Assert.Equal("3065550122|3065550122", EditTable.SqlTable("SELECT TRIM(W.PHONE) || '|' || TRIM(I.PHONE) FROM WORDER W, INVOICE I").Rows(0)(0))
                   Ui.ExitProgram(m)
               End Sub)
    End Sub

    ''' <summary>The work-order menu bar, in the menu font of Windows, shows Appointment, and the order shown
    ''' has its number drawn in the red box at the top of the screen.</summary>
    <Fact>
    Public Sub TheWorkOrderScreenShowsItsAppointmentMenuAndOrderNumber()
        ' Checks that the Appointment item sits on the menu bar itself and that the order number
        ' box draws some pure red.
        Ui.Run(Sub()
                   Dim m As FrmMain = Ui.StartOn("SAMPLE.VDB5")
                   Ui.Answer(Of FrmWO)(Sub(w)
                                           ' Placement Main means the item is shown on the strip,
                                           ' not moved to its overflow.
                                           Assert.Equal(ToolStripItemPlacement.Main, w.mnuWOAppointment.Placement)
                                           NewOrder(w, "BAKER")
                                           Dim bmp As New Drawing.Bitmap(w.lblOrderNum.Width, w.lblOrderNum.Height)
                                           ' The label is drawn at its own size into a bitmap so
                                           ' its pixels can be read.
                                           w.lblOrderNum.DrawToBitmap(bmp, New Drawing.Rectangle(Drawing.Point.Empty, bmp.Size))
                                           ' Each index i maps to pixel (i Mod width, i \ width).
                                           ' With width 80, i = 165 is (5, 2). At least one pixel
                                           ' must equal Color.Red's ARGB.
                                           Assert.Contains(Drawing.Color.Red.ToArgb(), Enumerable.Range(0, bmp.Width * bmp.Height).Select(Function(i) bmp.GetPixel(i Mod bmp.Width, i \ bmp.Width).ToArgb()))
                                           w.mnuWOExit.PerformClick()
                                       End Sub)
                   m.mnuWorkOrder.PerformClick()
                   Ui.ExitProgram(m)
               End Sub)
    End Sub
End Class
