''' <summary>
''' The invoice screen's Payment, Deductible and View items on the sample company: a payment on the
''' invoice shown (on account, cash sale, deductible) and its reversal, the invoice's transactions, the customer's balance, the cost
''' breakdown, the deductible invoice print, the vehicle's invoices, and their refusals.
''' </summary>
Public Class InvoicePaymentTests

    Private Shared Function Value(ByVal cSql As String, ParamArray a() As Object) As String
        Dim dt As DataTable = EditTable.SqlTable(cSql, a)
        ' With no row it returns Nothing, so a test expecting "0" fails its assertion instead of
        ' throwing here.
        If dt.Rows.Count = 0 Then Return Nothing
        Return dt.Rows(0)(0).ToString.Trim
    End Function

    ''' <summary>Presses caption on the next message box and keeps its text in aText.</summary>
    Private Shared Sub AnswerText(ByVal caption As String, ByVal aText As List(Of String))
        ' The box is matched by its type name. Its text comes from the non-public instance field
        ' msgbox_text by reflection; if that field is absent, GetField returns Nothing and the
        ' GetValue call throws.
        Ui.Answer(Function(f) f.GetType().Name = "MessageBoxForm",
                  Sub(f)
                      ' The text is stored before the press, since pressing caption closes the
                      ' box.
                      aText.Add(CStr(f.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(f)))
                      Ui.Press(f, caption)
                  End Sub)
    End Sub

    ''' <summary>Pays nAmt through PayOneInv, opened by item; it is posted without a receipt.</summary>
    Private Shared Sub PayOne(ByVal item As ToolStripMenuItem, ByVal nAmt As Double)
        ' The handler is registered before item is clicked. Inside it, both box answers are queued
        ' before btnPost, in the order the post raises its boxes, because the click does not come
        ' back until those boxes are closed.
        Ui.Answer(Of PayOneInv)(Sub(p)
                                    p.C1NAmount.Value = nAmt
                                    Ui.AnswerBox("Yes")
                                    Ui.AnswerBox("No")
                                    p.btnPost.PerformClick()
                                End Sub)
        item.PerformClick()
    End Sub

    ''' <summary>Reverses the payment PayRev (the reversal item) highlights; returns the payments it lists after.</summary>
    Private Shared Function Reverse(ByVal f As FrmInv, ByVal aCust As List(Of String)) As Integer
        ' -1 stays if PayRev never opens, so a test asserting 0 rows then fails.
        Dim nRev As Integer = -1
        Ui.Answer(Of PayRev)(Sub(r)
                                 ' The customer code is read before the reversal, so tests can
                                 ' check which customer the form took: "ACME" on account, "" for a
                                 ' cash sale.
                                 aCust.Add(r.txtSchCustCode.Text)
                                 Ui.AnswerBox("Yes")
                                 Ui.AnswerBox("OK")
                                 r.btnReverse.PerformClick()
                                 ' The rows are counted after btnReverse, so 0 means the reversed
                                 ' payment is no longer listed.
                                 nRev = r.DbGCash.Rows.Count
                                 r.BtnExit.PerformClick()
                             End Sub)
        ' The cash customers' reversal item is used for on-account payments too, as the first test
        ' shows.
        f.mnuInvPaymentCashCustomersReversePayment.PerformClick()
        Return nRev
    End Function

    <Fact>
    Public Sub APaymentOnTheInvoiceShownIsPostedAndReversed()
        Ui.Run(Sub()
                   Dim m As FrmMain = Ui.StartOn("SAMPLE.VDB5")
                   Dim nInv As Long, aCust As New List(Of String), cPaid As String = Nothing, nRev As Integer = -1
                   InvoiceTests.OnNewInvoice(m, "ACME", Sub(f)
                                               nInv = CLng(f.lblInvoice.Text)
                                               InvoiceTests.LabourAndClose(f)
                                               PayOne(f.mnuInvPaymentOnAccountPaymentOnInvoice, 60.0)
                                               ' AMT_PAID is read inside the callback, after the
                                               ' post and before Reverse, the only moment it should
                                               ' hold 60.
                                               cPaid = Value("SELECT AMT_PAID FROM INVOICE WHERE INVOICE = @I", "@I", nInv)
                                               nRev = Reverse(f, aCust)
                                           End Sub)
                   Assert.Equal({"ACME"}, aCust)
                   Assert.Equal("60", cPaid)
                   Assert.Equal(0, nRev)
                   ' After the reversal the invoice's paid amount is back to 0 and CASH has no
                   ' rows left, so the reversal removes the payment's cash rows and leaves no
                   ' offsetting rows behind.
                   Assert.Equal("0", Value("SELECT AMT_PAID FROM INVOICE WHERE INVOICE = @I", "@I", nInv))
                   Assert.Equal("0", Value("SELECT COUNT(*) FROM CASH"))
                   Ui.ExitProgram(m)
               End Sub)
    End Sub

    <Fact>
    Public Sub ACashSaleIsPaidInFullAndItsReversalLeavesItDue()
        Ui.Run(Sub()
                   Dim m As FrmMain = Ui.StartOn("SAMPLE.VDB5")
                   Dim nInv As Long, aCust As New List(Of String), cPaid As String = Nothing, nRev As Integer = -1, cOut As String = Nothing
                   ' An empty customer code makes the invoice a cash sale, which is why PayRev
                   ' later shows "" as its customer.
                   InvoiceTests.OnNewInvoice(m, "", Sub(f)
                                           nInv = CLng(f.lblInvoice.Text)
                                           InvoiceTests.LabourAndClose(f)
                                           ' OUTSTAND is read after closing, so paying exactly
                                           ' that amount should leave the invoice PAID with 0
                                           ' outstanding.
                                           cOut = Value("SELECT OUTSTAND FROM INVOICE WHERE INVOICE = @I", "@I", nInv)
                                           PayOne(f.mnuInvPaymentCashCustomersPayment, CDbl(cOut))
                                           ' Status and outstanding are joined with a space,
                                           ' giving "PAID 0" after the full payment.
                                           cPaid = Value("SELECT STATUS FROM INVOICE WHERE INVOICE = @I", "@I", nInv) & " " & Value("SELECT OUTSTAND FROM INVOICE WHERE INVOICE = @I", "@I", nInv)
                                           nRev = Reverse(f, aCust)
                                       End Sub)
                   Assert.Equal("PAID 0", cPaid)
                   Assert.Equal({""}, aCust)
                   Assert.Equal(0, nRev)
                   ' After the reversal the invoice must be DUE its whole former balance again: if
                   ' cOut were "50", the expected text is "DUE 50".
                   Assert.Equal("DUE " & cOut, Value("SELECT STATUS FROM INVOICE WHERE INVOICE = @I", "@I", nInv) & " " & Value("SELECT OUTSTAND FROM INVOICE WHERE INVOICE = @I", "@I", nInv))
                   Assert.Equal("0", Value("SELECT COUNT(*) FROM CASH"))
                   Ui.ExitProgram(m)
               End Sub)
    End Sub

    <Fact>
    Public Sub ADeductiblePaymentIsMarkedDeductible()
        Ui.Run(Sub()
                   Dim m As FrmMain = Ui.StartOn("SAMPLE.VDB5")
                   InvoiceTests.OnNewInvoice(m, "BAKER", Sub(f)
                                                InvoiceTests.LabourAndClose(f)
                                                PayOne(f.mnuInvDeductiblePayment, 20.0)
                                            End Sub)
                   ' Exactly one CASH row must hold BAKER's 20 with DEDPAY set to 1. A deductible
                   ' payment posted without that flag, or posted twice, fails.
                   Assert.Equal("1", Value("SELECT COUNT(*) FROM CASH WHERE CUST_ID = @C AND AMOUNT = 20 AND DEDPAY = 1", "@C", "BAKER"))
                   Ui.ExitProgram(m)
               End Sub)
    End Sub

    <Fact>
    Public Sub AllTransactionsListTheInvoiceAndItsPaymentWhoseDetailShows()
        Ui.Run(Sub()
                   Dim m As FrmMain = Ui.StartOn("SAMPLE.VDB5")
                   Dim nInv As Long, aTypes As New List(Of String), nDetInv As Long, cDetType As String = Nothing
                   InvoiceTests.OnNewInvoice(m, "ACME", Sub(f)
                                               nInv = CLng(f.lblInvoice.Text)
                                               InvoiceTests.LabourAndClose(f)
                                               PayOne(f.mnuInvPaymentOnAccountPaymentOnInvoice, 60.0)
                                               ' The search handler records every row's TRANSTYPE
                                               ' and makes the payment row ("P") current. The
                                               ' VPayDet answer is queued before btnOK because OK
                                               ' opens the detail of the current row.
                                               Ui.Answer(Of InvSch)(Sub(s)
                                                                        For Each r As DataGridViewRow In s.DgvList.Rows
                                                                            aTypes.Add(r.Cells("TRANSTYPE").Value.ToString.Trim)
                                                                            If aTypes.Last = "P" Then s.DgvList.CurrentCell = r.Cells(0)
                                                                        Next
                                                                        Ui.Answer(Of VPayDet)(Sub(v)
                                                                                                  ' The detail's INVOICE and TRANSTYPE show which
                                                                                                  ' transaction it opened; the test expects this
                                                                                                  ' invoice's payment.
                                                                                                  nDetInv = CLng(v.DbGPayDet.Columns("INVOICE").Value)
                                                                                                  cDetType = v.DbGPayDet.Columns("TRANSTYPE").Value.ToString.Trim
                                                                                                  v.BtnExit.PerformClick()
                                                                                              End Sub)
                                                                        s.btnOK.PerformClick()
                                                                    End Sub)
                                               f.mnuInvPaymentAllTransactions.PerformClick()
                                           End Sub)
                   ' The types are sorted before comparing, so only the set matters: one invoice
                   ' row "I" and one payment row "P", in any grid order.
                   Assert.Equal({"I", "P"}, aTypes.OrderBy(Function(c) c))
                   Assert.Equal(nInv, nDetInv)
                   Assert.Equal("P", cDetType)
                   Ui.ExitProgram(m)
               End Sub)
    End Sub

    <Fact>
    Public Sub TheCustomersOutstandingBalanceIsShown()
        Ui.Run(Sub()
                   Dim m As FrmMain = Ui.StartOn("SAMPLE.VDB5")
                   Dim aText As New List(Of String), cTotal As String = Nothing
                   InvoiceTests.OnNewInvoice(m, "ACME", Sub(f)
                                               InvoiceTests.LabourAndClose(f)
                                               ' lblTotal is read after closing, once the invoice
                                               ' total is final.
                                               cTotal = f.lblTotal.Text
                                               AnswerText("OK", aText)
                                               f.mnuInvPaymentCustomerTotalOutstanding.PerformClick()
                                           End Sub)
                   ' The balance message must end with exactly the invoice's total label text, so
                   ' the sample customer has no other outstanding balance at this point.
                   Assert.Equal({"Customer Total Outstanding Balance: " & cTotal}, aText)
                   Ui.ExitProgram(m)
               End Sub)
    End Sub

    <Fact>
    Public Sub TheCostBreakdownShowsTheSaleAndCostOfTheParts()
        Ui.Run(Sub()
                   Dim m As FrmMain = Ui.StartOn("SAMPLE.VDB5")
                   Dim cSale As String = Nothing, cCost As String = Nothing
                   InvoiceTests.OnNewInvoice(m, "BAKER", Sub(f)
                                                ' The part line is queued before mnuInvParts is
                                                ' clicked, so the parts screen is answered with
                                                ' BP-100 and 2 when it opens.
                                                InvoiceTests.AnswerLine(Of InvPart)("BP-100", 2)
                                                f.mnuInvParts.PerformClick()
                                                Ui.Answer(Of InvCost)(Sub(c)
                                                                          cSale = c.lblParts.Text
                                                                          cCost = c.lblPartCost.Text
                                                                          c.BtnExit.PerformClick()
                                                                      End Sub)
                                                f.mnuInvPaymentCustomerTotalCostMargin.PerformClick()
                                            End Sub)
                   ' The sale and cost labels are compared as formatted currency text, dollar sign
                   ' and two decimals included.
                   Assert.Equal("$179.90", cSale)
                   Assert.Equal("$90.00", cCost)
                   Ui.ExitProgram(m)
               End Sub)
    End Sub

    <Fact>
    Public Sub TheDeductibleInvoicePrintsTheDeductible()
        Ui.Run(Sub()
                   Dim m As FrmMain = Ui.StartOn("SAMPLE.VDB5")
                   Dim cText As String = Nothing
                   InvoiceTests.OnNewInvoice(m, "BAKER", Sub(f)
                                                ' The deductible form sets 500 and saves; it must be
                                                ' answered before the insured item opens it.
                                                Ui.Answer(Of FrmDed)(Sub(d)
                                                                         d.C1NDeductible.Value = 500
                                                                         d.btnSave.PerformClick()
                                                                     End Sub)
                                                f.mnuInvDeductibleInsured.PerformClick()
                                                ' The print screen previews the invoice, and the
                                                ' preview's document text is taken through
                                                ' InvoiceReportsTests.DocText before both screens
                                                ' are closed.
                                                Ui.Answer(Of PrInvoice)(Sub(p)
                                                                            Ui.Answer(Of PreviewNew)(Sub(v)
                                                                                                         cText = InvoiceReportsTests.DocText(v.C1PInv.Document)
                                                                                                         v.btnExit.PerformClick()
                                                                                                     End Sub)
                                                                            p.btnPreview.PerformClick()
                                                                            p.BtnExit.PerformClick()
                                                                        End Sub)
                                                f.mnuInvDeductiblePrintDeductibleInvoice.PerformClick()
                                            End Sub, Sub(h) h.ChkInsInv.Checked = True)
                   ' The expected text has two spaces between the label and $500.00, as the print
                   ' lays them out.
                   Assert.Contains("Deductible:  $500.00", cText)
                   Ui.ExitProgram(m)
               End Sub)
    End Sub

    <Fact>
    Public Sub TheVehicleInvoiceHistoryListsTheInvoicesOfTheVehicleShown()
        Ui.Run(Sub()
                   Dim m As FrmMain = Ui.StartOn("SAMPLE.VDB5")
                   Dim nInv As Long, aList As New List(Of Long), aText As New List(Of String)
                   InvoiceTests.OnNewInvoice(m, "ACME", Sub(f)
                                               nInv = CLng(f.lblInvoice.Text)
                                               ' A second invoice, of no vehicle: its history is empty.
                                               InvoiceTests.AnswerHead("BAKER")
                                               f.mnuInvNew.PerformClick()
                                               ' The message and the search cancel answer the
                                               ' history request on the second invoice.
                                               AnswerText("OK", aText)
                                               Ui.Answer(Of InvSch)(Sub(s) s.btnCancel.PerformClick())
                                               f.mnuInvViewVehicleInvoiceHistory.PerformClick()
                                               ' This handler answers the history request on the
                                               ' previous invoice and lists every invoice number it
                                               ' shows.
                                               Ui.Answer(Of InvSch)(Sub(s)
                                                                        For Each r As DataGridViewRow In s.DgvList.Rows
                                                                            aList.Add(CLng(r.Cells("INVOICE").Value))
                                                                        Next
                                                                        s.btnCancel.PerformClick()
                                                                    End Sub)
                                               ' mnuInvPrevious returns to the first invoice, the
                                               ' one the header callback gave a vehicle.
                                               f.mnuInvPrevious.PerformClick()
                                               f.mnuInvViewVehicleInvoiceHistory.PerformClick()
                                           End Sub, Sub(h)
                                                        ' The unit, vehicle id and plate go only on the
                                                        ' first invoice, so its history should list only
                                                        ' nInv.
                                                        h.txtUnitNo.Text = "UNIT 9"
                                                        h.txtVeh_Id.Text = "1FUJA6CV12LJ00009"
                                                        h.txtPlateNo.Text = "XYZ999"
                                                    End Sub)
                   Assert.Equal({"Nothing on file for the search entered."}, aText)
                   Assert.Equal({nInv}, aList)
                   Ui.ExitProgram(m)
               End Sub)
    End Sub

    ''' <summary>A payment needs a closed invoice and an amount above 0 up to what is outstanding; the outstanding balance, an on-account customer.</summary>
    <Fact>
    Public Sub PaymentOnAnOpenInvoiceAndTheBalanceOfACashSaleAreRefused()
        Ui.Run(Sub()
                   Dim m As FrmMain = Ui.StartOn("SAMPLE.VDB5")
                   Dim aText As New List(Of String)
                   ' The cash sale is still open here, so both requests are refused before
                   ' LabourAndClose.
                   InvoiceTests.OnNewInvoice(m, "", Sub(f)
                                           AnswerText("OK", aText)
                                           f.mnuInvPaymentOnAccountPaymentOnInvoice.PerformClick()
                                           AnswerText("OK", aText)
                                           f.mnuInvPaymentCustomerTotalOutstanding.PerformClick()
                                           InvoiceTests.LabourAndClose(f)
                                           Ui.Answer(Of PayOneInv)(Sub(p)
                                                                       ' The amount list is built once, from the field's
                                                                       ' starting value, the outstanding balance. If that
                                                                       ' is 50, the tries are 0 and then 50.01, both
                                                                       ' refused, and btnExit leaves without posting.
                                                                       For Each nAmt As Double In {0.0, CDbl(p.C1NAmount.Value) + 0.01}
                                                                           p.C1NAmount.Value = nAmt
                                                                           AnswerText("OK", aText)
                                                                           p.btnPost.PerformClick()
                                                                       Next
                                                                       p.BtnExit.PerformClick()
                                                                   End Sub)
                                           f.mnuInvPaymentCashCustomersPayment.PerformClick()
                                       End Sub)
                   ' The four messages must come in this order: open invoice, not on account, no
                   ' amount, and too high.
                   Assert.Equal({"Close (Post) the Invoice before entering a Payment.", "Invoice Displayed is not for an On-Account customer.",
                                 "No Payment Amount entered! Please Enter amount of Payment", "Amount Entered greater then Amount Outstanding!"}, aText)
                   ' No refusal may have written a cash row.
                   Assert.Equal("0", Value("SELECT COUNT(*) FROM CASH"))
                   Ui.ExitProgram(m)
               End Sub)
    End Sub

    <Fact>
    Public Sub APaymentAfterAReversalTakesANewTransactionNumber()
        Ui.Run(Sub()
                   Dim m As FrmMain = Ui.StartOn("SAMPLE.VDB5")
                   Dim cFirst As String = Nothing
                   InvoiceTests.OnNewInvoice(m, "BAKER", Sub(f)
                                                InvoiceTests.LabourAndClose(f)
                                                PayOne(f.mnuInvPaymentOnAccountPaymentOnInvoice, 60.0)
                                                ' Only one CASH row exists after the first payment,
                                                ' so this reads its number.
                                                cFirst = Value("SELECT TRANSNO FROM CASH")
                                                ' The reversal's customer list is not checked here.
                                                Reverse(f, New List(Of String))
                                                PayOne(f.mnuInvDeductiblePayment, 20.0)
                                            End Sub)
                   ' The reversed payment's offsets keep its number: the next payment takes another.
                   Assert.Equal("0", Value("SELECT COUNT(*) FROM CASH WHERE TRANSNO = @T", "@T", cFirst))
                   Ui.ExitProgram(m)
               End Sub)
    End Sub

End Class
