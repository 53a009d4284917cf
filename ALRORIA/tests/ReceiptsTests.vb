''' <summary>
''' Receipts, receivables, collections and payables from the program's start on SAMPLE.VDB5, on an
''' invoice made through Invoicing: a payment and its reversal, a credit card, the payment history,
''' the receipt, bad debt, the collection letters and their refusals; payables types, invoices paid
''' from the list or by cheque with the payment list printed, and the payment reversed.
''' </summary>
Public Class ReceiptsTests

    Private Shared Function Q(ByVal cSql As String, ParamArray a() As Object) As DataTable
        Return EditTable.SqlTable(cSql, a)
    End Function

    ''' <summary>Leaves a field as the user does: its Leave and Validating handlers run.</summary>
    Friend Shared Function Leave(ByVal c As Control) As Boolean
        ' The CancelEventArgs is kept so the Validating handlers' decision can be read back after
        ' OnValidating returns.
        Dim ce As New System.ComponentModel.CancelEventArgs
        ' OnLeave and OnValidating are Protected on Control, so they are reached by reflection.
        ' Invoking them through the base type still dispatches to any override and raises the
        ' Leave and Validating events. Leave runs first, as on a real focus change.
        GetType(Control).GetMethod("OnLeave", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(c, {EventArgs.Empty})
        GetType(Control).GetMethod("OnValidating", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(c, {ce})
        ' True means the field was accepted. A handler that sets Cancel makes this False, as the
        ' duplicate payables code check does.
        Return Not ce.Cancel
    End Function

    ''' <summary>
    ''' Presses a button on the next message box; a "No printers are installed." box that printing
    ''' opens on a machine without a printer is closed on the way.
    ''' </summary>
    Private Shared Sub Box(ByVal caption As String)
        ' The first lambda decides which shown form this answer takes. Only message boxes qualify.
        ' A box captioned Print gets OK pressed and is passed over, so the answer waits for the
        ' next box.
        Ui.Answer(Function(f As Form) As Boolean
                      If f.GetType().Name <> "MessageBoxForm" Then Return False
                      If f.Text <> "Print" Then Return True
                      Ui.Press(f, "OK")
                      Return False
                  End Function, Sub(f)
                                    ' The caption is recorded before the button is pressed, so
                                    ' tests can assert the order of boxes through Ui.Seen.
                                    Ui.Seen.Add(f.Text)
                                    Ui.Press(f, caption)
                                End Sub)
    End Sub

    ''' <summary>Invoicing: a new invoice for ACME with shop supplies of 100, closed and posted; more runs on the invoice screen before it closes.</summary>
    Private Shared Sub MakeInvoice(ByVal m As FrmMain, Optional ByVal more As Action(Of FrmInv) = Nothing)
        ' Queued ahead of the other answers, so the first Yes-or-No box shown while Invoicing
        ' opens is answered Yes.
        Ui.AnswerBox("Yes")
        ' ACME is typed and the field left so its lookup runs before Save creates the invoice for
        ' that customer.
        Ui.Answer(Of InvHead)(Sub(h)
                                  h.txtCust_Id.Text = "ACME"
                                  Leave(h.txtCust_Id)
                                  h.btnSave.PerformClick()
                              End Sub)
        Ui.Answer(Of FrmInv)(Sub(f)
                                 ' The shop supplies amount is asked for in a form from outside
                                 ' the program's own assembly whose first text box is matched. The
                                 ' predicate works by that shape rather than by a form type. It is
                                 ' queued before the menu click that shows it.
                                 Ui.Answer(Function(b) TypeOf b.Controls.OfType(Of Control).FirstOrDefault(Function(c) TypeOf c Is TextBox) Is TextBox And b.GetType().Assembly IsNot GetType(FrmInv).Assembly,
                                           Sub(b)
                                               b.Controls.OfType(Of TextBox).First().Text = "100"
                                               Ui.Press(b, "OK")
                                           End Sub)
                                 ' The answer above enters 100 as shop supplies. The tests later
                                 ' read TOTAL, which the first test checks is above 100.
                                 f.mnuInvEditShopSupplies.PerformClick()
                                 ' The box shown while closing the displayed invoice is answered
                                 ' Yes.
                                 Ui.AnswerBox("Yes")
                                 f.mnuInvStatusCloseDisplayedInvoice.PerformClick()
                                 ' Extra steps run on the closed invoice before the screen exits;
                                 ' the bad debt test marks it there.
                                 If more IsNot Nothing Then more(f)
                                 f.mnuInvExit.PerformClick()
                             End Sub)
        ' Everything above only queues answers. This click opens Invoicing, and the queued steps
        ' run as each form appears.
        m.mnuInvoicing.PerformClick()
        ' Captions recorded while making the invoice are dropped, so each test's Seen assertions
        ' cover only its own steps.
        Ui.Seen.Clear()
    End Sub

    ''' <summary>
    ''' Receipts: ACME pays nAmt on its open invoices and it is posted. before runs on the form before
    ''' the amount is distributed, answers queues the answers after "Print Payment Receipt?" (cPrint),
    ''' after runs on the form once the payment is posted; open opens it with ACME, else the Receipts menu.
    ''' </summary>
    Private Shared Sub PayAcme(ByVal m As FrmMain, ByVal nAmt As Double, Optional ByVal before As Action(Of PayInv) = Nothing, Optional ByVal cPrint As String = "No",
                               Optional ByVal answers As Action = Nothing, Optional ByVal after As Action(Of PayInv) = Nothing, Optional ByVal open As Action = Nothing)
        ' The steps run on the Receipts form once it opens. The customer is left so its invoices
        ' load, then the amount is set, distributed, paid to all, posted, and the form closed.
        Ui.Answer(Of PayInv)(Sub(f)
                                 ' When open is given, the form arrives with ACME already filled
                                 ' in, and the next line checks the code either way.
                                 If open Is Nothing Then f.txtSchCustCode.Text = "ACME"
                                 Assert.Equal("ACME", f.txtSchCustCode.Text)
                                 Assert.True(Leave(f.txtSchCustCode))
                                 f.C1NAmount.Value = nAmt
                                 If before IsNot Nothing Then before(f)
                                 ' Distribute runs after before, which may already have
                                 ' distributed or changed the amount; Pay All then applies the
                                 ' amount to the invoices offered.
                                 f.btnDistribute.PerformClick()
                                 f.btnPayAll.PerformClick()
                                 ' Post shows two boxes in this order, as the Seen lists in the
                                 ' tests show: Post Payment, answered Yes, then Print Receipt,
                                 ' answered with cPrint. answers then queues whatever a Yes to
                                 ' printing opens.
                                 Ui.AnswerBox("Yes")
                                 Ui.AnswerBox(cPrint)
                                 If answers IsNot Nothing Then answers()
                                 f.btnPost.PerformClick()
                                 If after IsNot Nothing Then after(f)
                                 f.BtnExit.PerformClick()
                             End Sub)
        ' Receipts is opened from its menu, or by the open action, which for example double-clicks
        ' the customer grid.
        If open Is Nothing Then m.mnuReceiptsApplyPayments.PerformClick() Else open()
    End Sub

    ''' <summary>Presses a report form's preview button; the text of the document the preview shows.</summary>
    Private Shared Function Preview(ByVal b As Button) As String
        ' Stays empty if no preview form appears for the click.
        Dim cText As String = ""
        Ui.Answer(Of PreviewNew)(Sub(p)
                                     ' The document text is captured before the preview is closed.
                                     ' OtherReportsTests.DocText gives the text the tests search,
                                     ' with vbTab between fields.
                                     cText = OtherReportsTests.DocText(p.C1PInv.Document)
                                     p.btnExit.PerformClick()
                                 End Sub)
        ' The preview answer is queued first, so it handles the window this click opens.
        b.PerformClick()
        Return cText
    End Function

    <Fact>
    Public Sub APaymentOnAnInvoiceIsPostedAndReversed()
        Ui.Run(Sub()
                   ' Each test starts on SAMPLE.VDB5 inside Ui.Run and ends with ExitProgram.
                   ' Queries without WHERE read the first row, which is the invoice made here.
                   Dim m As FrmMain = Ui.StartOn("SAMPLE.VDB5")
                   MakeInvoice(m)
                   Dim nInv As Long = CLng(Q("SELECT INVOICE FROM INVOICE").Rows(0)(0))
                   Dim nTotal As Double = CDbl(Q("SELECT TOTAL FROM INVOICE").Rows(0)(0))
                   ' The total is above the 100 of shop supplies, so a payment of 60 leaves part
                   ' of the invoice outstanding.
                   Assert.True(nTotal > 100)
                   ' before distributes once itself to check that exactly one invoice row is
                   ' offered; PayAcme then distributes again.
                   PayAcme(m, 60.0, before:=Sub(f)
                                                f.btnDistribute.PerformClick()
                                                Assert.Equal(1, f.DbGPay.Splits(0).Rows.Count)
                                            End Sub)
                   ' Paying 60 on, say, a 110 total leaves OUTSTAND at 110 - 60 = 50; the
                   ' comparison is to two decimals.
                   Dim dt As DataTable = Q("SELECT AMT_PAID, OUTSTAND FROM INVOICE WHERE INVOICE = @I", "@I", nInv)
                   Assert.Equal(60.0, CDbl(dt.Rows(0)(0)))
                   Assert.Equal(nTotal - 60, CDbl(dt.Rows(0)(1)), 2)
                   ' The payment itself is a single CASH row of 60.
                   Assert.Equal(60.0, CDbl(Q("SELECT AMOUNT FROM CASH").Rows(0)(0)))

                   ' Reversing payments lists ACME's one posted payment. Reverse is answered Yes,
                   ' then OK, and the grid empties.
                   Ui.Answer(Of PayRev)(Sub(f)
                                            f.txtSchCustCode.Text = "ACME"
                                            Assert.True(Leave(f.txtSchCustCode))
                                            Assert.Equal(1, f.DbGCash.Rows.Count)
                                            Ui.AnswerBox("Yes")
                                            Ui.AnswerBox("OK")
                                            f.btnReverse.PerformClick()
                                            Assert.Equal(0, f.DbGCash.Rows.Count)
                                            f.btnExit.PerformClick()
                                        End Sub)
                   m.mnuReceiptsRevPayment.PerformClick()
                   ' After the reversal, the invoice shows nothing paid and its full total
                   ' outstanding. Neither the CASH row nor any TRANS row of type P remains.
                   dt = Q("SELECT AMT_PAID, OUTSTAND, STATUS FROM INVOICE WHERE INVOICE = @I", "@I", nInv)
                   Assert.Equal(0.0, CDbl(dt.Rows(0)(0)))
                   Assert.Equal(nTotal, CDbl(dt.Rows(0)(1)), 2)
                   Assert.Equal(0L, CLng(Q("SELECT COUNT(*) FROM CASH").Rows(0)(0)))
                   Assert.Equal(0L, CLng(Q("SELECT COUNT(*) FROM TRANS WHERE TRANSTYPE = 'P'").Rows(0)(0)))
                   Ui.ExitProgram(m)
               End Sub)
    End Sub

    <Fact>
    Public Sub APayablesInvoiceIsPaidByChequeItsListPrintedAndThePaymentReversed()
        Ui.Run(Sub()
                   Dim m As FrmMain = Ui.StartOn("SAMPLE.VDB5")
                   Dim cList As String = Nothing
                   ' A vendor invoice of 100 plus GST 5 under type parts is entered through
                   ' EditTable. The lower-case entries come back upper-case, as the PARTSRUS check
                   ' shows.
                   Ui.Answer(Of FrmPayable)(Sub(f)
                                                Ui.Answer(Of EditTable)(Sub(ed)
                                                                            Fill(ed, "VENDOR=partsrus", "INVOICENUM=a-1", "AMOUNT=100", "GST=5", "APCODE=parts")
                                                                            ed.btnSave.PerformClick()
                                                                        End Sub)
                                                f.btnAdd.PerformClick()
                                                f.btnExit.PerformClick()
                                            End Sub)
                   m.mnuPayablesInvoices.PerformClick()
                   Dim dt As DataTable = Q("SELECT VENDOR, TOTAL, OUTSTAND, STATUS FROM PAYABLE")
                   Assert.Equal("PARTSRUS", dt.Rows(0)(0).ToString.Trim)
                   ' OUTSTAND is 105, AMOUNT plus GST, so the cheque below pays it exactly.
                   Assert.Equal(105.0, CDbl(dt.Rows(0)(2)))

                   Ui.Answer(Of APPay)(Sub(f)
                                           ' PayByCheque applies 105 to PARTSRUS. The two Box
                                           ' answers take Post Payable Payment and then Print
                                           ' Payment List, the order Seen confirms below.
                                           PayByCheque(f, "PARTSRUS", 105.0)
                                           Box("Yes")
                                           Box("Yes")
                                           ' Answering Yes to the list opens PrApRec, whose
                                           ' preview text is kept in cList.
                                           Ui.Answer(Of PrApRec)(Sub(p)
                                                                     cList = Preview(p.btnPreview)
                                                                     p.btnExit.PerformClick()
                                                                 End Sub)
                                           f.btnCheque.PerformClick()
                                           ' Seen holds only these two captions, because Box's
                                           ' predicate presses OK on a Print box without recording
                                           ' it.
                                           Assert.Equal({"Post Payable Payment", "Print Payment List"}, Ui.Seen)
                                           f.BtnExit.PerformClick()
                                       End Sub)
                   m.mnuPayablesPayments.PerformClick()
                   ' The list carries the payment number from PAYCASH, the invoice A-1 followed by
                   ' a tab, and a total of $105.00.
                   Assert.Contains("PAYABLES PAYMENT # " & CLng(Q("SELECT PAYTRANS FROM PAYCASH").Rows(0)(0)), cList)
                   Assert.Contains("A-1" & vbTab, cList)
                   Assert.Contains("Total Paid" & vbTab & vbTab & "$105.00", cList)
                   dt = Q("SELECT AMT_PAID, OUTSTAND, STATUS FROM PAYABLE")
                   ' Paid in full: AMT_PAID is 105, the status is PAID, and there is one PAYCASH
                   ' row.
                   Assert.Equal(105.0, CDbl(dt.Rows(0)(0)))
                   Assert.Equal("PAID", dt.Rows(0)(2).ToString.Trim)
                   Assert.Equal(1L, CLng(Q("SELECT COUNT(*) FROM PAYCASH").Rows(0)(0)))

                   ' Reversing the vendor's payment takes a Yes and an OK. Afterwards AMT_PAID is
                   ' 0, OUTSTAND is back at 105, and the status is DUE.
                   Ui.Answer(Of ApRev)(Sub(f)
                                           f.txtSchVendor.Text = "PARTSRUS"
                                           Assert.True(Leave(f.txtSchVendor))
                                           Ui.AnswerBox("Yes")
                                           Ui.AnswerBox("OK")
                                           f.btnReverse.PerformClick()
                                           f.BtnExit.PerformClick()
                                       End Sub)
                   m.mnuPayablesReverse.PerformClick()
                   dt = Q("SELECT AMT_PAID, OUTSTAND, STATUS FROM PAYABLE")
                   Assert.Equal(0.0, CDbl(dt.Rows(0)(0)))
                   Assert.Equal(105.0, CDbl(dt.Rows(0)(1)))
                   Assert.Equal("DUE", dt.Rows(0)(2).ToString.Trim)
                   Ui.ExitProgram(m)
               End Sub)
    End Sub
    ''' <summary>An apply amount changed on the payables payment screen gives the old amount back to the amount left to apply.</summary>
    <Fact>
    Public Sub AChangedPayablesApplyAmountLeavesTheRestToApply()
        Ui.Run(Sub()
                   Dim m As FrmMain = Ui.StartOn("SAMPLE.VDB5")
                   ' The payable is inserted straight into the table, not through EditTable, with
                   ' AMOUNT and TOTAL of 105 and nothing paid.
                   SystemTests.Exec("INSERT INTO PAYABLE (PAYID, Vendor, InvoiceNum, InvDate, DueDate, ApCode, Amount, Total, Amt_Paid, OutSTand, Status) VALUES (1, 'PARTSRUS', 'A-1', '2024-03-01', '2024-03-01', 'PARTS', 105, 105, 0, 105, 'DUE')")
                   Dim cTotals As String = Nothing
                   Ui.Answer(Of APPay)(Sub(f)
                                           f.txtVendor.Text = "PARTSRUS"
                                           Assert.True(Leave(f.txtVendor))
                                           f.C1NAmount.Value = 105.0
                                           f.btnDistribute.PerformClick()
                                           ' Cell 4 of the first row is the apply amount. It is
                                           ' edited twice through the grid's editing control so
                                           ' the grid's edit handling runs for each value.
                                           For Each cAmount As String In {"50", "40"}
                                               f.DbGPay.CurrentCell = f.DbGPay.Rows(0).Cells(4)
                                               f.DbGPay.BeginEdit(True)
                                               f.DbGPay.EditingControl.Text = cAmount
                                               f.DbGPay.EndEdit()
                                           Next
                                           ' 50 is applied, then replaced by 40. The 50 is given
                                           ' back, so of 105 the amount left is 105 - 40 = 65 and
                                           ' the amount applied is 40, which reads $65.00 $40.00.
                                           cTotals = f.lblApply.Text & " " & f.lblApplied.Text
                                           f.BtnExit.PerformClick()
                                       End Sub)
                   m.mnuPayablesPayments.PerformClick()
                   Assert.Equal("$65.00 $40.00", cTotals)
                   Ui.ExitProgram(m)
               End Sub)
    End Sub
    ''' <summary>Payables payments: a cheque for the amount applied to the vendor's invoices, ready to print.</summary>
    Friend Shared Sub PayByCheque(ByVal f As APPay, ByVal cVendor As String, ByVal nAmount As Double)
        ' The vendor is left so its invoices load before CHEQUE is chosen and the amount
        ' distributed. Pay All applies the amount, and the caller then presses the cheque button.
        f.txtVendor.Text = cVendor
        Assert.True(Leave(f.txtVendor))
        f.CmbPayType.Text = "CHEQUE"
        f.C1NAmount.Value = nAmount
        f.btnDistribute.PerformClick()
        f.btnPayAll.PerformClick()
    End Sub
    ''' <summary>Sets the EditTable boxes named in "COLUMN=value" pairs.</summary>
    Private Shared Sub Fill(ByVal ed As Form, ByVal ParamArray kv() As String)
        ' Each pair splits at "=" into a column name and a value; the box is the control named ctl
        ' plus the column, searched among child controls too. A missing control makes the indexing
        ' throw, failing the test.
        For Each c In kv
            ed.Controls.Find("ctl" & c.Split("="c)(0), True)(0).Text = c.Split("="c)(1)
        Next
    End Sub

    <Fact>
    Public Sub ACreditCardIsAddedToTheCustomersListAndPaysTheInvoice()
        Ui.Run(Sub()
                   Dim m As FrmMain = Ui.StartOn("SAMPLE.VDB5")
                   MakeInvoice(m)
                   PayAcme(m, 60.0, before:=Sub(f)
                                                ' VISA is selected by its list index and the combo
                                                ' left, so the payment type is taken before a card
                                                ' is added.
                                                f.CmbPayType.SelectedIndex = f.CmbPayType.FindString("VISA")
                                                Leave(f.CmbPayType)
                                                Ui.Answer(Of FrmCCard)(Sub(c)
                                                                           ' Month 13 is refused with a Credit Card Expiry
                                                                           ' Validation box answered OK. The second Save, with
                                                                           ' 12/2030, is kept.
                                                                           Fill(c, "PAYTYPE=visa", "CCNUMBER=4111222233334444", "EXPIRYDATE=13/2030")
                                                                           Ui.AnswerBox("OK")
                                                                           c.btnSave.PerformClick()
                                                                           Fill(c, "EXPIRYDATE=12/2030")
                                                                           c.btnSave.PerformClick()
                                                                       End Sub)
                                                ' Card opens FrmCCard. The card saved there becomes
                                                ' the single entry in the customer's list, and
                                                ' choosing it fills the receipt's card number.
                                                f.btnCard.PerformClick()
                                                Assert.Equal(1, f.C1CCardList.ListCount)
                                                f.C1CCardList.SelectedIndex = 0
                                                Leave(f.C1CCardList)
                                                Assert.Equal("4111222233334444", f.txtCCNumber.Text.Trim)
                                            End Sub)
                   ' The month 13 refusal is the first caption, recorded ahead of the payment's
                   ' boxes.
                   Assert.Equal("Credit Card Expiry Validation", Ui.Seen(0))
                   Dim dt As DataTable = Q("SELECT CUST_ID, PAYTYPE, CCNUMBER, EXPIRYDATE FROM CCNUM")
                   Assert.Equal(1, dt.Rows.Count)
                   ' The card is stored in CCNUM under ACME, upper-cased. The CASH row carries the
                   ' same card and the amount 60.
                   Assert.Equal("ACME|VISA|4111222233334444|12/2030", String.Join("|", dt.Rows(0).ItemArray.Select(Function(o) o.ToString.Trim)))
                   dt = Q("SELECT PAYTYPE, CCNUMBER, EXPIRYDATE, AMOUNT FROM CASH")
                   Assert.Equal("VISA|4111222233334444|12/2030|60", String.Join("|", dt.Rows(0).ItemArray.Select(Function(o) o.ToString.Trim)))
                   Ui.ExitProgram(m)
               End Sub)
    End Sub

    <Fact>
    Public Sub PaymentHistoryShowsThePaymentAndTheInvoiceItPaid()
        Ui.Run(Sub()
                   Dim m As FrmMain = Ui.StartOn("SAMPLE.VDB5")
                   MakeInvoice(m)
                   Dim nInv As Long = CLng(Q("SELECT INVOICE FROM INVOICE").Rows(0)(0))
                   Dim nRows As Integer, nPaid As Long
                   ' The main window lists ACME as owing; a double click on it takes its payment.
                   Assert.Equal(1, m.DbGCust.Splits(0).Rows.Count)
                   ' OnDoubleClick is Protected, so it is invoked by reflection on the customer
                   ' grid. That opens Receipts with ACME already filled in, which is why PayAcme
                   ' gets open.
                   PayAcme(m, 60.0, open:=Sub() GetType(Control).GetMethod("OnDoubleClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(m.DbGCust, {EventArgs.Empty}),
                           after:=Sub(f)
                                               ' After posting, payment history lists the payment
                                               ' row of 60. View opens its details, whose INVOICE
                                               ' column gives the invoice it paid.
                                               Ui.Answer(Of PayHist)(Sub(h)
                                                                         nRows = h.DbGCash.Rows.Count
                                                                         Assert.Equal(60.0, CDbl(h.DbGCash.CurrentRow.Cells("AMOUNT").Value))
                                                                         Ui.Answer(Of VPayDet)(Sub(v)
                                                                                                   nPaid = CLng(v.DbGPayDet.Columns("INVOICE").Value)
                                                                                                   v.BtnExit.PerformClick()
                                                                                               End Sub)
                                                                         h.btnView.PerformClick()
                                                                         h.BtnExit.PerformClick()
                                                                     End Sub)
                                               f.btnRecHist.PerformClick()
                                           End Sub)
                   ' The history has one row, and it paid the invoice just made; the CASH row
                   ' belongs to ACME.
                   Assert.Equal(1, nRows)
                   Assert.Equal(nInv, nPaid)
                   Assert.Equal("ACME", Q("SELECT CUST_ID FROM CASH").Rows(0)(0).ToString.Trim)
                   Ui.ExitProgram(m)
               End Sub)
    End Sub

    <Fact>
    Public Sub TheReceiptOfAPaymentPrintsTheInvoicePaid()
        Ui.Run(Sub()
                   Dim m As FrmMain = Ui.StartOn("SAMPLE.VDB5")
                   MakeInvoice(m)
                   Dim nInv As Long = CLng(Q("SELECT INVOICE FROM INVOICE").Rows(0)(0))
                   Dim cText As String = Nothing
                   ' cPrint Yes prints the receipt. answers queues PrPayRec so its preview text is
                   ' captured.
                   PayAcme(m, 60.0, cPrint:="Yes", answers:=Sub() Ui.Answer(Of PrPayRec)(Sub(p)
                                                                                            cText = Preview(p.btnPreview)
                                                                                            p.BtnExit.PerformClick()
                                                                                        End Sub))
                   ' The receipt number is CASH.TRANSNO. The text also lists the invoice number
                   ' followed by a tab and a total of $60.00.
                   Dim nTrans As Long = CLng(Q("SELECT TRANSNO FROM CASH").Rows(0)(0))
                   Assert.Contains("Receipt #: " & nTrans, cText)
                   Assert.Contains(nInv & vbTab, cText)
                   Assert.Contains("TOTAL PAYMENT:" & vbTab & "$60.00", cText)
                   Ui.ExitProgram(m)
               End Sub)
    End Sub

    ''' <summary>An invoice marked as bad debt leaves the balance and the receipts list, unless the list includes bad debt.</summary>
    <Fact>
    Public Sub AnInvoiceMarkedAsBadDebtIsLeftOutOfReceipts()
        Ui.Run(Sub()
                   Dim m As FrmMain = Ui.StartOn("SAMPLE.VDB5")
                   ' Marking the closed invoice as bad debt goes through BadDebt, which is saved
                   ' as it opens.
                   MakeInvoice(m, Sub(f)
                                      Ui.Answer(Of BadDebt)(Sub(b) b.btnSave.PerformClick())
                                      f.mnuInvStatusMarkRemoveInvoiseDisplayedAsBadDebt.PerformClick()
                                  End Sub)
                   ' BADDEBT is set, ASOFBD is today's date, and ACME's balance falls to 0.
                   Dim dt As DataTable = Q("SELECT BADDEBT, ASOFBD FROM INVOICE")
                   Assert.True(CBool(dt.Rows(0)(0)))
                   Assert.Equal(Today, CDate(dt.Rows(0)(1)).Date)
                   Assert.Equal(0.0, CDbl(Q("SELECT BALANCE FROM CUSTOMER WHERE CUST_ID = 'ACME'").Rows(0)(0)))
                   Dim nWith As Integer
                   ' With ChkBadDebt as the form opens, distributing 60 offers the one bad-debt
                   ' invoice (nWith = 1). After Cancel, unchecking it leaves nothing to pay, and
                   ' Distribute shows Check for Outstanding Invoices, answered OK.
                   Ui.Answer(Of PayInv)(Sub(f)
                                            f.txtSchCustCode.Text = "ACME"
                                            Assert.True(Leave(f.txtSchCustCode))
                                            f.C1NAmount.Value = 60.0
                                            f.btnDistribute.PerformClick()
                                            nWith = f.DbGPay.Splits(0).Rows.Count
                                            f.btnCancel.PerformClick()
                                            f.ChkBadDebt.Checked = False
                                            f.C1NAmount.Value = 60.0
                                            Ui.AnswerBox("OK")
                                            f.btnDistribute.PerformClick()
                                            f.BtnExit.PerformClick()
                                        End Sub)
                   m.mnuReceiptsApplyPayments.PerformClick()
                   ' That refusal is the only box recorded.
                   Assert.Equal({"Check for Outstanding Invoices"}, Ui.Seen)
                   Assert.Equal(1, nWith)
                   Ui.ExitProgram(m)
               End Sub)
    End Sub

    ''' <summary>
    ''' Receipts refuses to distribute without an amount and to post a payment larger than what is
    ''' outstanding unless the rest goes to the customer's deposits.
    ''' </summary>
    <Fact>
    Public Sub ReceiptsRefuseNoAmountAndKeepAnOverpaymentAsDeposit()
        Ui.Run(Sub()
                   Dim m As FrmMain = Ui.StartOn("SAMPLE.VDB5")
                   MakeInvoice(m)
                   Dim nTotal As Double = CDbl(Q("SELECT TOTAL FROM INVOICE").Rows(0)(0))
                   ' PayAcme is asked for total + 50; before works through the refusals first.
                   PayAcme(m, nTotal + 50, before:=Sub(f)
                                                       ' A zero amount makes Distribute refuse with
                                                       ' Distribute Payment, answered OK.
                                                       f.C1NAmount.Value = 0
                                                       Ui.AnswerBox("OK")
                                                       f.btnDistribute.PerformClick()
                                                       ' With total + 50 distributed and paid, Post asks
                                                       ' about the amount greater than owed; No brings a
                                                       ' validation box, answered OK, and nothing is
                                                       ' written to CASH.
                                                       f.C1NAmount.Value = nTotal + 50
                                                       f.btnDistribute.PerformClick()
                                                       f.btnPayAll.PerformClick()
                                                       Ui.AnswerBox("No")
                                                       Ui.AnswerBox("OK")
                                                       f.btnPost.PerformClick()
                                                       Assert.Equal(0L, CLng(Q("SELECT COUNT(*) FROM CASH").Rows(0)(0)))
                                                       ' Cancel clears the distribution and the amount is
                                                       ' set again. The queued Yes accepts the same
                                                       ' question when PayAcme posts, so the extra 50 goes
                                                       ' to ACME's DEPOSIT balance.
                                                       f.btnCancel.PerformClick()
                                                       f.C1NAmount.Value = nTotal + 50
                                                       Ui.AnswerBox("Yes")
                                                   End Sub)
                   ' Seen lists the two refusals, then the accepted overpayment, Post Payment and
                   ' Print Receipt, in that order.
                   Assert.Equal({"Distribute Payment", "Amount received greater then Amount Owed", "Payment and Amount Received Validation", "Amount received greater then Amount Owed", "Post Payment", "Print Receipt"}, Ui.Seen)
                   Assert.Equal(0.0, CDbl(Q("SELECT OUTSTAND FROM INVOICE").Rows(0)(0)))
                   Assert.Equal(50.0, CDbl(Q("SELECT BALANCE FROM DEPOSIT WHERE CUST_ID = 'ACME'").Rows(0)(0)), 2)
                   Ui.ExitProgram(m)
               End Sub)
    End Sub
    ''' <summary>
    ''' A debit note and a credit note on an invoice (Receipts > Debit / Credit Note), their amounts typed
    ''' into the adjustment boxes: the customer's balance, the statement and the receipts take them.
    ''' </summary>
    <Fact>
    Public Sub DebitAndCreditNotesPostOnAnInvoice()
        Ui.Run(Sub()
                   Dim m As FrmMain = Ui.StartOn("SAMPLE.VDB5")
                   MakeInvoice(m)
                   Dim nInv As Long = CLng(Q("SELECT INVOICE FROM INVOICE").Rows(0)(0))
                   Dim nTotal As Double = CDbl(Q("SELECT TOTAL FROM INVOICE").Rows(0)(0))
                   ' The note screen runs twice: Yes makes a debit note of 10 on labour, No a
                   ' credit note of 4.
                   For Each cDebit As String In {"Yes", "No"}
                       ' SchQInv finds the invoice by number before the debit-or-credit question
                       ' is answered.
                       Ui.Answer(Of SchQInv)(Sub(s)
                                                 s.C1NSchInv.Value = nInv
                                                 s.btnOK.PerformClick()
                                             End Sub)
                       Ui.AnswerBox(cDebit)
                       Ui.Answer(Of DCInvDet)(Sub(d)
                                                  ' Every adjustment box must be enabled for the
                                                  ' invoice.
                                                  Assert.All({d.C1NPartsAdj, d.C1NLabourAdj, d.C1NSuppliesAdj, d.C1NPstAdj, d.C1NGstAdj, d.C1NOTax1Adj, d.C1NOTax2Adj}, Sub(c) Assert.True(c.Enabled))
                                                  d.C1NLabourAdj.Value = If(cDebit = "Yes", 10, 4)
                                                  d.txtNotes.Text = "LABOUR ADJUSTED"
                                                  Ui.AnswerBox("Yes")
                                                  d.btnSave.PerformClick()
                                              End Sub)
                       m.mnuReceiptsDBCR.PerformClick()
                   Next
                   ' The notes net 10 - 4 = 6 on ACME's balance; a 110 total, for example, leaves
                   ' 116.
                   Assert.Equal(nTotal + 6, CDbl(Q("SELECT BALANCE FROM CUSTOMER WHERE CUST_ID = 'ACME'").Rows(0)(0)), 2)
                   Dim cText As String = Nothing
                   ' ACME's statement preview lists both notes, and the credit note line shows
                   ' ($4.00).
                   Ui.Answer(Of PrState)(Sub(f)
                                             f.txtCust_Code.Text = "ACME"
                                             Ui.Answer(Of PreviewNew)(Sub(p)
                                                                          cText = InvoiceReportsTests.DocText(p.C1PInv.Document)
                                                                          p.btnExit.PerformClick()
                                                                      End Sub)
                                             f.btnPreview.PerformClick()
                                             f.btnExit.PerformClick()
                                         End Sub)
                   m.mnuReportsStatements.PerformClick()
                   Assert.Contains("DEBIT NOTE - Invoice #: " & nInv & " ", cText)
                   Assert.Contains("CREDIT NOTE - Invoice #: " & nInv & " ", cText)
                   Assert.Matches("CREDIT NOTE - Invoice #: " & nInv & " [^\n]* \(\$4\.00\) ", cText)
                   ' Paying total + 6 clears the invoice, so the notes changed its outstanding
                   ' amount as well.
                   PayAcme(m, nTotal + 6)
                   ' Seen records each note's confirmation with its invoice number, then the
                   ' payment's two boxes.
                   Assert.Equal({"Debit / Credit Note", "Debit Note - Invoice " & nInv, "Debit / Credit Note", "Credit Note - Invoice " & nInv, "Post Payment", "Print Receipt"}, Ui.Seen)
                   Assert.Equal(0.0, CDbl(Q("SELECT OUTSTAND FROM INVOICE").Rows(0)(0)), 2)
                   Ui.ExitProgram(m)
               End Sub)
    End Sub

    <Fact>
    Public Sub ACollectionRecordIsAddedAndItsThreeLettersPrint()
        Ui.Run(Sub()
                   Dim m As FrmMain = Ui.StartOn("SAMPLE.VDB5")
                   MakeInvoice(m)
                   Dim nInv As Long = CLng(Q("SELECT INVOICE FROM INVOICE").Rows(0)(0))
                   Dim aText As New List(Of String)
                   Ui.Answer(Of FrmCust)(Sub(c)
                                             ' ACME is found by typing AC in the find box before
                                             ' Collections is pressed.
                                             c.txtFind.Text = "AC"
                                             Ui.Answer(Of FrmCollet)(Sub(f)
                                                                         ' Add, then Save, creates the collection record.
                                                                         ' Each letter button opens FrmCEFile, whose title
                                                                         ' and preview text are kept together.
                                                                         f.btnAdd.PerformClick()
                                                                         f.btnSave.PerformClick()
                                                                         For Each b In {f.btnFirst, f.btnSecond, f.btnThird}
                                                                             Ui.Answer(Of FrmCEFile)(Sub(l)
                                                                                                         aText.Add(l.Text & vbLf & Preview(l.btnPreview))
                                                                                                         l.btnExit.PerformClick()
                                                                                                     End Sub)
                                                                             b.PerformClick()
                                                                         Next
                                                                         f.BtnExit.PerformClick()
                                                                     End Sub)
                                             Ui.Press(c, "Collections")
                                             c.BtnExit.PerformClick()
                                         End Sub)
                   m.mnuCustomer.PerformClick()
                   ' The record holds ACME, the invoice's outstanding amount, and today as the
                   ' first letter date.
                   Dim dt As DataTable = Q("SELECT CUST_ID, OUTSTANDING, FIRSTLETTERDATE FROM COLLET")
                   Assert.Equal("ACME", dt.Rows(0)(0).ToString.Trim)
                   Assert.Equal(CDbl(Q("SELECT OUTSTAND FROM INVOICE").Rows(0)(0)), CDbl(dt.Rows(0)(1)), 2)
                   Assert.Equal(Today, CDate(dt.Rows(0)(2)).Date)
                   Assert.Equal(3, aText.Count)
                   For i = 0 To 2
                       ' Each title begins with First, Second or Third Collection Letter, and each
                       ' letter names the customer and lists the invoice; the third also carries
                       ' FINAL NOTICE.
                       Assert.StartsWith({"First", "Second", "Third"}(i) & " Collection Letter", aText(i))
                       Assert.Contains("ACME HAULING LTD", aText(i))
                       Assert.Contains(nInv & vbTab, aText(i))
                   Next
                   Assert.Contains("FINAL NOTICE", aText(2))
                   Ui.ExitProgram(m)
               End Sub)
    End Sub

    ''' <summary>Payables types: a type is added, its description changed; a code already on file is refused.</summary>
    <Fact>
    Public Sub APayablesTypeIsAddedAndChangedAndADuplicateRefused()
        Ui.Run(Sub()
                   Dim m As FrmMain = Ui.StartOn("SAMPLE.VDB5")
                   Ui.Answer(Of FrmApType)(Sub(f)
                                               Ui.Answer(Of EditApCode)(Sub(ed)
                                                                            ' parts is already on file, so leaving the code box
                                                                            ' is refused with a box answered OK and Leave
                                                                            ' returns False. fuel is then accepted.
                                                                            ed.txtApCode.Text = "parts"
                                                                            Ui.AnswerBox("OK")
                                                                            Assert.False(Leave(ed.txtApCode))
                                                                            ed.txtApCode.Text = "fuel"
                                                                            Assert.True(Leave(ed.txtApCode))
                                                                            ed.txtDescript.Text = "Diesel"
                                                                            ed.btnSave.PerformClick()
                                                                        End Sub)
                                               f.btnAdd.PerformClick()
                                               ' The new code is saved upper-case and selected in
                                               ' the grid. Edit therefore opens it with the code
                                               ' box disabled and only the description changeable.
                                               Assert.Equal("FUEL", f.DbGApType.CurrentRow.Cells(0).Value.ToString.Trim)
                                               Ui.Answer(Of EditApCode)(Sub(ed)
                                                                            Assert.False(ed.txtApCode.Enabled)
                                                                            ed.txtDescript.Text = "DIESEL FUEL"
                                                                            ed.btnSave.PerformClick()
                                                                        End Sub)
                                               f.btnEdit.PerformClick()
                                               f.BtnExit.PerformClick()
                                           End Sub)
                   m.mnuPayablesType.PerformClick()
                   ' Only the duplicate's refusal is recorded. APTYPE holds 4 rows in all after
                   ' the add.
                   Assert.Equal({"Payable Type Validation"}, Ui.Seen)
                   Assert.Equal("DIESEL FUEL", Q("SELECT DESCRIPT FROM APTYPE WHERE APCODE = 'FUEL'").Rows(0)(0).ToString.Trim)
                   Assert.Equal(4L, CLng(Q("SELECT COUNT(*) FROM APTYPE").Rows(0)(0)))
                   Ui.ExitProgram(m)
               End Sub)
    End Sub

    ''' <summary>
    ''' Payables invoices: the invoice highlighted takes no payment of nothing, is paid in part, then the
    ''' rest (an amount above what is outstanding comes back to it); a paid invoice takes no payment.
    ''' </summary>
    <Fact>
    Public Sub APayablesInvoiceIsPaidFromTheList()
        Ui.Run(Sub()
                   Dim m As FrmMain = Ui.StartOn("SAMPLE.VDB5")
                   Dim aOut As New List(Of Double)
                   Ui.Answer(Of FrmPayable)(Sub(f)
                                                Ui.Answer(Of EditTable)(Sub(ed)
                                                                            Fill(ed, "VENDOR=partsrus", "INVOICENUM=a-1", "AMOUNT=100", "GST=5", "APCODE=parts")
                                                                            ed.btnSave.PerformClick()
                                                                        End Sub)
                                                f.btnAdd.PerformClick()
                                                ' Three payments are made on one invoice of 105. 0
                                                ' posts nothing, 40 is posted, and 100 exceeds the
                                                ' 65 left, so an error box (OK) brings it back to 65
                                                ' before posting.
                                                For Each nAmt In {0.0, 40.0, 100.0}
                                                    Ui.Answer(Of PayOnePay)(Sub(p)
                                                                                p.C1NAmount.Value = nAmt
                                                                                ' Only the 100 exceeds what is outstanding; its OK
                                                                                ' must be queued before the amount is left.
                                                                                If nAmt > 65 Then Ui.AnswerBox("OK")
                                                                                Leave(p.C1NAmount)
                                                                                ' Each real payment takes a Yes to Post Payable
                                                                                ' Payment. A 0 amount is posted without a box, and
                                                                                ' the form is then exited.
                                                                                If nAmt > 0 Then Ui.AnswerBox("Yes")
                                                                                p.btnPost.PerformClick()
                                                                                If nAmt = 0 Then p.BtnExit.PerformClick()
                                                                            End Sub)
                                                    Ui.Press(f, "Pay")
                                                    ' OUTSTAND after each round: 105, 65, 0.
                                                    aOut.Add(CDbl(Q("SELECT OUTSTAND FROM PAYABLE").Rows(0)(0)))
                                                Next
                                                ' Once the invoice is paid, Pay shows Payables
                                                ' Payment, answered OK.
                                                Ui.AnswerBox("OK")
                                                Ui.Press(f, "Pay")
                                                f.BtnExit.PerformClick()
                                            End Sub)
                   m.mnuPayablesInvoices.PerformClick()
                   Assert.Equal({105.0, 65.0, 0.0}, aOut)
                   Assert.Equal({"Post Payable Payment", "Error in Payment Amount", "Post Payable Payment", "Payables Payment"}, Ui.Seen)
                   Dim dt As DataTable = Q("SELECT AMT_PAID, OUTSTAND, STATUS FROM PAYABLE")
                   Assert.Equal("105|0|PAID", String.Join("|", dt.Rows(0).ItemArray.Select(Function(o) o.ToString.Trim)))
                   ' PAYDET holds 40 and 65 in payment order, and there are two PAYCASH rows.
                   Assert.Equal("40|65", String.Join("|", Q("SELECT AMOUNT FROM PAYDET ORDER BY PAYTRANS").Rows.Cast(Of DataRow).Select(Function(r) r(0).ToString)))
                   Assert.Equal(2L, CLng(Q("SELECT COUNT(*) FROM PAYCASH").Rows(0)(0)))
                   Ui.ExitProgram(m)
               End Sub)
    End Sub

    ''' <summary>
    ''' Receipts opened with no customer closes with Exit: the phone box, holding the shop's area code,
    ''' is not looked up, as it was not left (Mono validates every field of a closing form).
    ''' </summary>
    <Fact>
    Public Sub AnEmptyReceiptsScreenClosesWithExit()
        Ui.Run(Sub()
                   Dim m As FrmMain = Ui.StartOn("SAMPLE.VDB5")
                   Ui.Answer(Of PayInv)(Sub(f)
                                            ' The predicate matches any form shown while closing.
                                            ' It gets OK but must not be the customer lookup.
                                            Ui.Answer(Function(d) True, Sub(d)
                                                                            Assert.IsNotType(Of LookCust)(d)
                                                                            Ui.Press(d, "OK")
                                                                        End Sub)
                                            f.BtnExit.PerformClick()
                                        End Sub)
                   m.mnuReceiptsApplyPayments.PerformClick()
                   Ui.ExitProgram(m)
               End Sub)
    End Sub

    ''' <summary>Receipts shows money in dollars under the locale the program is started with (README).</summary>
    <Fact>
    Public Sub TheReceiptsAmountShowsDollars()
        Ui.Run(Sub()
                   Dim m As FrmMain = Ui.StartOn("SAMPLE.VDB5")
                   Ui.Answer(Of PayInv)(Sub(f)
                                            ' The zero amount reads $0.00. An OK is queued before
                                            ' Exit, as in the test above.
                                            Assert.Equal("$0.00", f.C1NAmount.Text)
                                            Ui.AnswerBox("OK")
                                            f.BtnExit.PerformClick()
                                        End Sub)
                   m.mnuReceiptsApplyPayments.PerformClick()
                   Ui.ExitProgram(m)
               End Sub)
    End Sub
End Class
