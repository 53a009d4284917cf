''' <summary>
''' The invoice screen from the main menu on the sample company (which has no invoice yet): a new
''' invoice, its lines, totals and taxes, discount, notes, posting, re-opening, void, print,
''' browsing and finding, through the screen's own menu items.
''' </summary>
Public Class InvoiceTests

    ''' <summary>
    ''' Runs cSql and returns the first column of the first row as trimmed text, or Nothing when no
    ''' row comes back. A NULL column reads as an empty string, since DBNull's text is empty. The
    ''' asserts rely on this difference: a deleted note row gives Nothing, while a cleared column on
    ''' an existing row gives "".
    ''' </summary>
    Private Shared Function Value(ByVal cSql As String) As String
        Dim dt As DataTable = EditTable.SqlTable(cSql)
        ' An empty result is the only case that returns Nothing; every row that exists yields a
        ' string, even if that string is empty.
        If dt.Rows.Count = 0 Then Return Nothing
        Return dt.Rows(0)(0).ToString.Trim
    End Function

    ''' <summary>
    ''' Reads one numeric column of invoice nInv as a Double. cCol goes into the SQL exactly as
    ''' written, so it must be a real INVOICE column name. The value must also be one that CDbl
    ''' accepts.
    ''' </summary>
    Private Shared Function Inv(ByVal cCol As String, ByVal nInv As Long) As Double
        Return CDbl(Value("SELECT " & cCol & " FROM INVOICE WHERE INVOICE = " & nInv))
    End Function

    ''' <summary>Queues the header of a new invoice for customer cCust (blank: a cash sale).</summary>
    Friend Shared Sub AnswerHead(ByVal cCust As String, Optional ByVal more As Action(Of InvHead) = Nothing)
        ' This answer must be queued before the click that opens the header form, because the form
        ' takes whatever answer is waiting when it appears.
        Ui.Answer(Of InvHead)(Sub(h)
                                  h.txtCust_Id.Text = cCust
                                  ' A blank customer gets the company "WALK IN". Any other
                                  ' customer gets its id with " CO" added, so "ACME" becomes "ACME
                                  ' CO". The header therefore always has a name, and
                                  ' BadInvoiceEntriesAreRefused shows the header refuses to save
                                  ' without one.
                                  h.txtCompany.Text = If(cCust = "", "WALK IN", cCust & " CO")
                                  ' more runs after the defaults are set and before Save. Callers
                                  ' use it to add fields such as a past due date, a unit number or
                                  ' a vehicle id, or to overwrite the defaults.
                                  If more IsNot Nothing Then more(h)
                                  h.btnSave.PerformClick()
                              End Sub)
    End Sub

    ''' <summary>
    ''' Queues the answer to the next line-entry form of type T, either InvPart or InvLab here. The
    ''' answer enters one code and quantity, adds the line and leaves. The menu click that follows
    ''' therefore returns with exactly that one line on the invoice.
    ''' </summary>
    Friend Shared Sub AnswerLine(Of T As Form)(ByVal cCode As String, ByVal nQty As Double)
        Ui.Answer(Of T)(Sub(f)
                            ' Controls.Find with searchAllChildren True also searches nested
                            ' containers. Taking element (0) assumes the form has a control of
                            ' that name, which holds for both line forms used in this class.
                            f.Controls.Find("txtCode", True)(0).Text = cCode
                            ' The quantity box is a ComponentOne numeric edit, so the value is set
                            ' through Value rather than Text. Fractional quantities such as 1.5
                            ' hours of labour pass straight through.
                            CType(f.Controls.Find("C1NQty", True)(0), C1.Win.C1Input.C1NumericEdit).Value = nQty
                            ' Add must come before Exit. Pressing Exit alone would close the form
                            ' with no line added.
                            Ui.Press(f, "Add")
                            Ui.Press(f, "Exit")
                        End Sub)
    End Sub

    ''' <summary>Answers the next form of type T, pressing OK on any message box (Mono's "No printers") before it.</summary>
    Friend Shared Sub AnswerPast(Of T As Form)(ByVal act As Action(Of T))
        ' The predicate accepts either the wanted form or a message box, so whichever of them
        ' appears first is caught by this one answer.
        Ui.Answer(Function(f) TypeOf f Is T OrElse f.GetType().Name = "MessageBoxForm",
                  Sub(f)
                      ' Only a form of type T reaches act. A message box is dismissed instead.
                      If TypeOf f Is T Then
                          act(CType(f, T))
                      Else
                          Ui.Press(f, "OK")
                          ' Answering the message box used up this answer, so it is queued again.
                          ' This repeats for as many message boxes as appear before T, and each is
                          ' dismissed with OK until the wanted form turns up.
                          AnswerPast(act)
                      End If
                  End Sub)
    End Sub

    ''' <summary>Types cText into the next input box titled cTitle and presses OK.</summary>
    Private Shared Sub AnswerInput(ByVal cTitle As String, ByVal cText As String)
        ' The form is matched by window title and by having a text box. A message box that shares
        ' the title but has no text box is therefore not mistaken for the input box.
        Ui.Answer(Function(f) f.Text = cTitle AndAlso f.Controls.OfType(Of TextBox).Any(),
                  Sub(f)
                      ' The first TextBox among the form's own controls receives the text exactly
                      ' as given. This is why tests can pass non-numbers such as "ABC" to reach
                      ' the refusals.
                      f.Controls.OfType(Of TextBox).First().Text = cText
                      Ui.Press(f, "OK")
                  End Sub)
    End Sub

    ''' <summary>Adds an hour of SHOP labour to the invoice shown and closes (posts) it.</summary>
    Friend Shared Sub LabourAndClose(ByVal f As FrmInv)
        ' The labour line is queued before the Labour click, and the "Yes" before the Close click,
        ' because each answer must already be waiting when its form comes up. One hour of SHOP
        ' gives the invoice a line to post.
        AnswerLine(Of InvLab)("SHOP", 1)
        f.mnuInvLabour.PerformClick()
        ' This answer confirms the close that the next click asks about.
        Ui.AnswerBox("Yes")
        f.mnuInvStatusCloseDisplayedInvoice.PerformClick()
    End Sub

    ''' <summary>
    ''' Opens the invoice screen on the empty sample, accepts its offer of a new invoice for cCust,
    ''' runs body on the screen, then closes it.
    ''' </summary>
    Friend Shared Sub OnNewInvoice(ByVal m As FrmMain, ByVal cCust As String, ByVal body As Action(Of FrmInv), Optional ByVal head As Action(Of InvHead) = Nothing)
        ' Answers are queued in the order the forms will appear. First comes the "Yes" to the
        ' offer of a new invoice, made because the sample has none. Then come the header, and then
        ' the invoice screen itself.
        Ui.AnswerBox("Yes")
        AnswerHead(cCust, head)
        ' body runs while the invoice screen is open, and Exit closes the screen afterwards.
        ' Values that body copies into the caller's locals are therefore ready once the main-menu
        ' click below returns.
        Ui.Answer(Of FrmInv)(Sub(f)
                                 body(f)
                                 f.mnuInvExit.PerformClick()
                             End Sub)
        ' The answers queued above only come into play once this click opens the invoice screen.
        ' If the click were moved before them, the offer box would wait with nothing to answer it.
        m.mnuInvoicing.PerformClick()
    End Sub

    <Fact>
    Public Sub ANewInvoiceIsOfferedOnAnEmptyFileAndShown()
        Ui.Run(Sub()
                   Dim m As FrmMain = Ui.StartOn("SAMPLE.VDB5")
                   Dim cShown As String = Nothing, cCity As String = Nothing
                   ' Screen labels are copied out inside body, because the screen is closed by the
                   ' time the asserts run.
                   OnNewInvoice(m, "ACME", Sub(f)
                                               cShown = f.lblInvoice.Text
                                               cCity = f.lblCity.Text
                                           End Sub)
                   ' The invoice shown must be the highest number on file, and it starts OPEN
                   ' under the customer entered in the header.
                   Assert.Equal(Value("SELECT MAX(INVOICE) FROM INVOICE"), cShown)
                   Assert.Equal("OPEN", Value("SELECT INVSTAT FROM INVOICE WHERE INVOICE = " & cShown))
                   Assert.Equal("ACME", Value("SELECT CUST_ID FROM INVOICE WHERE INVOICE = " & cShown))
                   Ui.ExitProgram(m)
               End Sub)
    End Sub

    <Fact>
    Public Sub PartsAndLabourLinesMakeTheTotalsAndTaxes()
        Ui.Run(Sub()
                   Dim m As FrmMain = Ui.StartOn("SAMPLE.VDB5")
                   Dim nInv As Long, cTotal As String = Nothing
                   OnNewInvoice(m, "BAKER", Sub(f)
                                                ' The invoice number is taken from the screen so the
                                                ' database can be queried for this invoice after the
                                                ' screen closes.
                                                nInv = CLng(f.lblInvoice.Text)
                                                AnswerLine(Of InvPart)("BP-100", 2)
                                                f.mnuInvParts.PerformClick()
                                                AnswerLine(Of InvLab)("SHOP", 1.5)
                                                f.mnuInvLabour.PerformClick()
                                                ' The screen total is read before Exit, after both
                                                ' lines have been added.
                                                cTotal = f.lblTotal.Text
                                            End Sub)
                   ' Both rates are looked up for Today, so the expected taxes follow whatever
                   ' rates the sample holds on the run date.
                   Dim nGst As Double = SysFunc.GetGSTPercent(Today), nPst As Double = SysFunc.GetPSTPercent(Today)
                   ' Two BP-100 parts make 179.90, which is 89.95 each. 1.5 hours of SHOP make
                   ' 180.00, which is 120.00 an hour.
                   Assert.Equal(179.9, Inv("PARTS", nInv), 2)
                   Assert.Equal(180.0, Inv("LABOUR", nInv), 2)
                   ' Each tax is the subtotal times its rate, rounded to cents. With a precision
                   ' of 2, the comparison also tolerates the Double representation of cent values.
                   Assert.Equal(Math.Round(Inv("SUBTOT", nInv) * nGst, 2), Inv("GST", nInv), 2)
                   Assert.Equal(Math.Round(Inv("SUBTOT", nInv) * nPst, 2), Inv("PST", nInv), 2)
                   ' The total is the subtotal plus both taxes, with nothing else added.
                   Assert.Equal(Inv("SUBTOT", nInv) + Inv("GST", nInv) + Inv("PST", nInv), Inv("TOTAL", nInv), 2)
                   ' The screen shows the total in this pattern, so 1234.5 would appear as
                   ' "$1,234.50".
                   Assert.Equal(Format(Inv("TOTAL", nInv), "$###,###,##0.00"), cTotal)
                   ' Stock goes out for the parts sold.
                   Assert.Equal("10", Value("SELECT QTY FROM PARTS WHERE PARTNO = 'BP-100'"))
                   Ui.ExitProgram(m)
               End Sub)
    End Sub

    <Fact>
    Public Sub ADiscountComesOffTheLabour()
        Ui.Run(Sub()
                   Dim m As FrmMain = Ui.StartOn("SAMPLE.VDB5")
                   Dim nInv As Long
                   ' The defaults apply the discount to labour.
                   SysVar.TSysValueTable.First()
                   ' The flag is set and posted before the invoice screen opens, so the discount
                   ' form works under it.
                   SysVar.TSysValueTable.PutBoolean("DiscLabour", True)
                   SysVar.TSysValueTable.Post()
                   OnNewInvoice(m, "BAKER", Sub(f)
                                                nInv = CLng(f.lblInvoice.Text)
                                                AnswerLine(Of InvLab)("SHOP", 2)
                                                f.mnuInvLabour.PerformClick()
                                                Ui.Answer(Of FrmDiscount)(Sub(d)
                                                                              ' 10 % of the 240.00 from two hours of SHOP at
                                                                              ' 120.00 is 24.00. That leaves a subtotal of 216.00.
                                                                              d.C1NDispPer.Value = 10
                                                                              ' The percentage box takes focus before Save, as it
                                                                              ' would if a user had typed into it.
                                                                              d.C1NDispPer.Focus()
                                                                              d.btnSave.PerformClick()
                                                                          End Sub)
                                                f.mnuInvEditDiscount.PerformClick()
                                            End Sub)
                   ' With no parts on the invoice, the whole discount comes off the labour.
                   Assert.Equal(24.0, Inv("DISCOUNT", nInv), 2)
                   Assert.Equal(216.0, Inv("SUBTOT", nInv), 2)
                   Ui.ExitProgram(m)
               End Sub)
    End Sub

    <Fact>
    Public Sub NotesAreEnteredAndDeleted()
        Ui.Run(Sub()
                   Dim m As FrmMain = Ui.StartOn("SAMPLE.VDB5")
                   Dim nInv As Long, cSaved As String = Nothing, cDeleted As String = Nothing
                   ' A blank customer makes this a cash sale, and notes work on it the same way.
                   OnNewInvoice(m, "", Sub(f)
                                           nInv = CLng(f.lblInvoice.Text)
                                           Ui.Answer(Of InvNote)(Sub(n)
                                                                     n.txtNotes.Text = "CHECK BRAKES AGAIN"
                                                                     n.btnSave.PerformClick()
                                                                 End Sub)
                                           f.mnuInvNotesEnterEditNotes.PerformClick()
                                           ' The note is read from INVNOTE while the screen is
                                           ' still open, straight after it is saved.
                                           cSaved = Value("SELECT NOTES FROM INVNOTE WHERE INVOICE = " & nInv)
                                           ' This "Yes" confirms the delete that the next click
                                           ' asks about.
                                           Ui.AnswerBox("Yes")
                                           f.mnuInvNotesDeleteNotes.PerformClick()
                                           ' A deleted note leaves no row, so Value gives Nothing
                                           ' rather than an empty string.
                                           cDeleted = Value("SELECT NOTES FROM INVNOTE WHERE INVOICE = " & nInv)
                                           ' A note whose text is erased and saved is deleted too.
                                           Ui.Answer(Of InvNote)(Sub(n)
                                                                     n.txtNotes.Text = "CALL CUSTOMER"
                                                                     n.btnSave.PerformClick()
                                                                 End Sub)
                                           f.mnuInvNotesEnterEditNotes.PerformClick()
                                           ' The second answer is queued only after the first edit
                                           ' has finished, because both go to an InvNote form.
                                           Ui.Answer(Of InvNote)(Sub(n)
                                                                     n.txtNotes.Text = ""
                                                                     n.btnSave.PerformClick()
                                                                 End Sub)
                                           f.mnuInvNotesEnterEditNotes.PerformClick()
                                       End Sub)
                   Assert.Equal("CHECK BRAKES AGAIN", cSaved)
                   ' Nothing here means the row is gone, not merely emptied.
                   Assert.Null(cDeleted)
                   ' After the erased note is saved there is still no row for the invoice. Erasing
                   ' the text removes the note rather than storing an empty one.
                   Assert.Null(Value("SELECT NOTES FROM INVNOTE WHERE INVOICE = " & nInv))
                   Ui.ExitProgram(m)
               End Sub)
    End Sub

    <Fact>
    Public Sub PostingWritesTheTransactionOffsetsAndBalance()
        Ui.Run(Sub()
                   Dim m As FrmMain = Ui.StartOn("SAMPLE.VDB5")
                   Dim nInv As Long, cStat As String = Nothing
                   OnNewInvoice(m, "BAKER", Sub(f)
                                                nInv = CLng(f.lblInvoice.Text)
                                                AnswerLine(Of InvPart)("OF-10", 1)
                                                f.mnuInvParts.PerformClick()
                                                AnswerLine(Of InvLab)("SHOP", 1)
                                                f.mnuInvLabour.PerformClick()
                                                ' This "Yes" confirms the close that posts the
                                                ' invoice.
                                                Ui.AnswerBox("Yes")
                                                f.mnuInvStatusCloseDisplayedInvoice.PerformClick()
                                                ' The posted label is read before Exit, while the
                                                ' screen still shows the closed invoice.
                                                cStat = f.lblPosted.Text
                                            End Sub)
                   Dim nTot As Double = Inv("TOTAL", nInv)
                   Assert.Equal("CLOSED", cStat)
                   ' An invoice just posted is outstanding for its whole total.
                   Assert.Equal(nTot, Inv("OUTSTAND", nInv), 2)
                   ' Posting writes one 'I' transaction carrying the invoice total.
                   Assert.Equal(nTot, CDbl(Value("SELECT TOTAL FROM TRANS WHERE TRANSTYPE = 'I' AND INVOICE = " & nInv)), 2)
                   ' The offsets balance the invoice: the sales and taxes less the discount make the total.
                   Assert.Equal(-nTot, CDbl(Value("SELECT SUM(AMOUNT) FROM OFFSET WHERE INVOICE = " & nInv)), 2)
                   ' The test expects BAKER to owe exactly this total, so it depends on BAKER
                   ' starting with a zero balance in the sample.
                   Assert.Equal(nTot, CDbl(Value("SELECT BALANCE FROM CUSTOMER WHERE CUST_ID = 'BAKER'")), 2)
                   Ui.ExitProgram(m)
               End Sub)
    End Sub

    <Fact>
    Public Sub AClosedInvoiceIsReOpenedAndVoided()
        Ui.Run(Sub()
                   Dim m As FrmMain = Ui.StartOn("SAMPLE.VDB5")
                   Dim nInv As Long, cStat As String = Nothing, lVoid As Boolean
                   OnNewInvoice(m, "BAKER", Sub(f)
                                                nInv = CLng(f.lblInvoice.Text)
                                                ' One hour of DIAG gives the invoice something to
                                                ' post.
                                                AnswerLine(Of InvLab)("DIAG", 1)
                                                f.mnuInvLabour.PerformClick()
                                                Ui.AnswerBox("Yes")
                                                f.mnuInvStatusCloseDisplayedInvoice.PerformClick()
                                                ' Each status change asks for confirmation, so a
                                                ' "Yes" is queued before each of the close, re-open
                                                ' and void clicks.
                                                Ui.AnswerBox("Yes")
                                                f.mnuInvStatusReOpenClosedInvoice.PerformClick()
                                                ' The re-opened status is read before the void,
                                                ' which does not change this label but shows
                                                ' lblVoid.
                                                cStat = f.lblPosted.Text
                                                Ui.AnswerBox("Yes")
                                                f.mnuInvStatusVOIDInvoiceDisplayed.PerformClick()
                                                lVoid = f.lblVoid.Visible
                                            End Sub)
                   Assert.Equal("OPEN", cStat)
                   Assert.True(lVoid)
                   ' Each re-open leaves one REOPEN row for the invoice.
                   Assert.Equal("1", Value("SELECT COUNT(*) FROM REOPEN WHERE INVOICE = " & nInv))
                   ' The posting and its reversal net to zero, in the transactions and in their
                   ' offsets alike.
                   Assert.Equal(0.0, CDbl(Value("SELECT SUM(TOTAL) FROM TRANS WHERE INVOICE = " & nInv)), 2)
                   Assert.Equal(0.0, CDbl(Value("SELECT SUM(AMOUNT) FROM OFFSET WHERE INVOICE = " & nInv)), 2)
                   ' With the posting reversed, BAKER owes nothing again.
                   Assert.Equal(0.0, CDbl(Value("SELECT BALANCE FROM CUSTOMER WHERE CUST_ID = 'BAKER'")), 2)
                   Ui.ExitProgram(m)
               End Sub)
    End Sub

    <Fact>
    Public Sub TheInvoiceIsPreviewed()
        Ui.Run(Sub()
                   Dim m As FrmMain = Ui.StartOn("SAMPLE.VDB5")
                   Dim lShown As Boolean
                   OnNewInvoice(m, "ACME", Sub(f)
                                               ' A part line gives the printed invoice something to
                                               ' show.
                                               AnswerLine(Of InvPart)("AF-20", 1)
                                               f.mnuInvParts.PerformClick()
                                               ' The preview answer is queued inside the print
                                               ' form's answer, before Preview is pressed. It
                                               ' cannot be queued earlier, because the print form
                                               ' would then be the next form its predicate sees.
                                               AnswerPast(Of PrInvoice)(Sub(p)
                                                                           AnswerPast(Of PreviewNew)(Sub(v)
                                                                                                        lShown = True
                                                                                                        v.btnExit.PerformClick()
                                                                                                    End Sub)
                                                                           ' Preview returns only after the preview answer has
                                                                           ' pressed its own Exit, so lShown is already set
                                                                           ' when the print form's Exit is pressed.
                                                                           p.btnPreview.PerformClick()
                                                                           p.BtnExit.PerformClick()
                                                                       End Sub)
                                               f.mnuInvPrintInvoice.PerformClick()
                                           End Sub)
                   ' lShown is set only if a preview form actually opened.
                   Assert.True(lShown)
                   Ui.ExitProgram(m)
               End Sub)
    End Sub

    <Fact>
    Public Sub InvoicesAreBrowsedAndFound()
        Ui.Run(Sub()
                   Dim m As FrmMain = Ui.StartOn("SAMPLE.VDB5")
                   Dim aSeen As New List(Of String)
                   OnNewInvoice(m, "ACME", Sub(f)
                                               ' The first invoice, for ACME, is remembered so the
                                               ' quick search can aim at the invoice after it.
                                               Dim cFirst As String = f.lblInvoice.Text
                                               ' The header answer is queued before New, so the
                                               ' second invoice goes to DELTA.
                                               AnswerHead("DELTA")
                                               f.mnuInvNew.PerformClick()
                                               aSeen.Add(f.lblCust_Id.Text)
                                               f.mnuInvPrevious.PerformClick()
                                               aSeen.Add(f.lblCust_Id.Text)
                                               ' The second Previous stays on ACME, because there
                                               ' is no invoice before the first one.
                                               f.mnuInvPrevious.PerformClick()
                                               aSeen.Add(f.lblCust_Id.Text)
                                               f.mnuInvNext.PerformClick()
                                               ' The second Next stays on DELTA, because it is the
                                               ' last invoice.
                                               f.mnuInvNext.PerformClick()
                                               aSeen.Add(f.lblCust_Id.Text)
                                               Ui.Answer(Of InvSch)(Sub(s)
                                                                        ' The search text is lower case and only part of
                                                                        ' "ACME", yet the search is expected to find it.
                                                                        s.txtSearch.Text = "acm"
                                                                        s.btnSearch.PerformClick()
                                                                        s.btnOK.PerformClick()
                                                                    End Sub)
                                               f.mnuInvFindInvSch.PerformClick()
                                               aSeen.Add(f.lblCust_Id.Text)
                                               Ui.Answer(Of SchQInv)(Sub(s)
                                                                         ' This is the number after the first invoice, which
                                                                         ' the test expects to be the DELTA one.
                                                                         s.C1NSchInv.Value = CLng(cFirst) + 1
                                                                         s.btnOK.PerformClick()
                                                                     End Sub)
                                               f.mnuInvFindQuickSearch.PerformClick()
                                               aSeen.Add(f.lblCust_Id.Text)
                                           End Sub)
                   ' Reading in order: DELTA after New; ACME after one Previous; ACME still after
                   ' a second; DELTA after two Nexts; ACME from the text search; DELTA from the
                   ' quick search.
                   Assert.Equal({"DELTA", "ACME", "ACME", "DELTA", "ACME", "DELTA"}, aSeen)
                   Ui.ExitProgram(m)
               End Sub)
    End Sub

    <Fact>
    Public Sub BadInvoiceEntriesAreRefused()
        Ui.Run(Sub()
                   Dim m As FrmMain = Ui.StartOn("SAMPLE.VDB5")
                   ' The offer of a new invoice is answered first, as OnNewInvoice does, but the
                   ' header is answered by hand so that each refusal can be reached.
                   Ui.AnswerBox("Yes")
                   Ui.Answer(Of InvHead)(Sub(h)
                                             ' An unknown customer, then no name.
                                             h.txtCust_Id.Text = "NOSUCH"
                                             h.txtCompany.Text = "X"
                                             ' One OK is queued before each Save that should be
                                             ' refused, and the header form stays open for the
                                             ' next try.
                                             Ui.AnswerBox("OK")
                                             h.btnSave.PerformClick()
                                             h.txtCust_Id.Text = ""
                                             h.txtCompany.Text = ""
                                             Ui.AnswerBox("OK")
                                             h.btnSave.PerformClick()
                                             ' With a name at last the header saves, so the
                                             ' invoice screen's answer is queued just before this
                                             ' Save.
                                             h.txtCompany.Text = "WALK IN"
                                             ' BadLines is an instance method, so the invoice
                                             ' number it records lands on this test's instance,
                                             ' where the asserts below read it.
                                             Ui.Answer(Of FrmInv)(AddressOf BadLines)
                                             h.btnSave.PerformClick()
                                         End Sub)
                   m.mnuInvoicing.PerformClick()
                   ' One offer plus the header's two refusals and the line forms' four make seven.
                   Assert.Equal(7, Ui.Seen.Count) ' the offer of a new invoice and six refusals
                   ' The refused part lines left nothing. Only OF-10 is excluded from the count,
                   ' because it comes with the OIL labour line.
                   Assert.Equal("0", Value("SELECT COUNT(*) FROM INVPART WHERE INVOICE = " & nBadInv & " AND PARTNO <> 'OF-10'"))
                   ' The one labour line is OIL; the unknown labour code was refused.
                   Assert.Equal("1", Value("SELECT COUNT(*) FROM INVLAB WHERE INVOICE = " & nBadInv))
                   Ui.Answer(Of FrmLabour)(Sub(l)
                                               l.txtFind.Text = "OIL"
                                               ' The delete is confirmed and then refused, so both
                                               ' answers are queued before Delete is pressed.
                                               Ui.AnswerBox("Yes")
                                               Ui.AnswerBox("OK")
                                               l.btnDel.PerformClick()
                                               l.BtnExit.PerformClick()
                                           End Sub)
                   m.mnuTablesLabourRates.PerformClick()
                   Assert.Contains("Delete Labour Rate Record", Ui.Seen)
                   ' The OIL rate is still on file because an invoice uses it.
                   Assert.Equal("1", Value("SELECT COUNT(*) FROM LABOUR WHERE LABNO = 'OIL'"))
                   Ui.ExitProgram(m)
               End Sub)
    End Sub

    ''' <summary>
    ''' Reads a customer's balance. cCust is quoted into the SQL, so it must be a customer id on
    ''' file for CDbl to get a value.
    ''' </summary>
    Private Shared Function Balance(ByVal cCust As String) As Double
        Return CDbl(Value("SELECT BALANCE FROM CUSTOMER WHERE CUST_ID = '" & cCust & "'"))
    End Function

    <Fact>
    Public Sub OverdueChargesAddInterestToAPastDueInvoice()
        Ui.Run(Sub()
                   Dim m As FrmMain = Ui.StartOn("SAMPLE.VDB5")
                   Dim nInv As Long, nTot, nTrans, nBal As Double, cShown As String = Nothing
                   ' The head argument dates the invoice due 31 days back, so it is past due when
                   ' the charges are applied.
                   OnNewInvoice(m, "BAKER", Sub(f)
                                                nInv = CLng(f.lblInvoice.Text)
                                                LabourAndClose(f)
                                                ' The total is read after closing, before any charge
                                                ' is added.
                                                nTot = Inv("TOTAL", nInv)
                                                ' The input box takes the rate as a percentage, here
                                                ' 2.
                                                AnswerInput("Overdue Charges", "2")
                                                Ui.AnswerBox("Yes")
                                                f.mnuInvPaymentOnAccountOverdueChargesApply.PerformClick()
                                                ' The charge and its effects are read before the
                                                ' re-open that reverses them.
                                                cShown = f.lblInterest.Text
                                                nTrans = CDbl(Value("SELECT SUM(TOTAL) FROM TRANS WHERE INVOICE = " & nInv))
                                                nBal = Balance("BAKER")
                                                Ui.AnswerBox("Yes")
                                                ' Re-opening after the charge shows that the
                                                ' interest is reversed along with the invoice
                                                ' posting.
                                                f.mnuInvStatusReOpenClosedInvoice.PerformClick()
                                            End Sub, Sub(h) h.C1DDueDate.Value = Today.AddDays(-31))
                   ' For example, a total of 133.20 gives 2.664, which rounds to an interest of
                   ' 2.66.
                   Dim nInt As Double = Math.Round(nTot * 0.02, 2)
                   Assert.Equal(nInt, Inv("INTEREST", nInv), 2)
                   ' The interest label uses a narrower pattern than the total, but it prints the
                   ' same way for amounts under a million.
                   Assert.Equal(Format(nInt, "$#,###,##0.00"), cShown)
                   ' The invoice stays outstanding for its total plus the interest.
                   Assert.Equal(nTot + nInt, Inv("OUTSTAND", nInv), 2)
                   ' The charge is an A/R transaction of its own, with its offset, and the customer owes it.
                   Assert.Equal(nTot + nInt, nTrans, 2)
                   Assert.Equal(nTot + nInt, nBal, 2)
                   ' The interest has an offset of its own, marked by LINETYPE 'INTEREST', equal
                   ' to the negative of the charge.
                   Assert.Equal(-nInt, CDbl(Value("SELECT AMOUNT FROM OFFSET WHERE LINETYPE = 'INTEREST' AND INVOICE = " & nInv)), 2)
                   ' Applying the charges once writes one INTEREST row.
                   Assert.Equal("1", Value("SELECT COUNT(*) FROM INTEREST WHERE INVOICE = " & nInv))
                   ' Re-opened, the invoice's posting is reversed with its interest.
                   Assert.Equal(0.0, CDbl(Value("SELECT SUM(TOTAL) FROM TRANS WHERE INVOICE = " & nInv)), 2)
                   Assert.Equal(0.0, CDbl(Value("SELECT SUM(AMOUNT) FROM OFFSET WHERE INVOICE = " & nInv)), 2)
                   Ui.ExitProgram(m)
               End Sub)
    End Sub

    <Fact>
    Public Sub ShopSuppliesAreEnteredByHand()
        Ui.Run(Sub()
                   Dim m As FrmMain = Ui.StartOn("SAMPLE.VDB5")
                   Dim nInv As Long
                   OnNewInvoice(m, "BAKER", Sub(f)
                                                nInv = CLng(f.lblInvoice.Text)
                                                AnswerLine(Of InvLab)("SHOP", 1)
                                                f.mnuInvLabour.PerformClick()
                                                ' The supplies amount is typed as a plain number
                                                ' into the input box.
                                                AnswerInput("Shop Supplies", "25")
                                                f.mnuInvEditShopSupplies.PerformClick()
                                            End Sub)
                   Assert.Equal(25.0, Inv("SUPPLIES", nInv), 2)
                   ' 120.00 of labour from one hour of SHOP plus 25.00 of supplies gives a
                   ' subtotal of 145.00.
                   Assert.Equal(145.0, Inv("SUBTOT", nInv), 2)
                   ' GST is taken on the subtotal with the supplies included.
                   Assert.Equal(Math.Round(145.0 * SysFunc.GetGSTPercent(Today), 2), Inv("GST", nInv), 2)
                   Assert.Equal(Inv("SUBTOT", nInv) + Inv("GST", nInv) + Inv("PST", nInv), Inv("TOTAL", nInv), 2)
                   Ui.ExitProgram(m)
               End Sub)
    End Sub

    <Fact>
    Public Sub InvoicesAreFoundByVehicleDetailLabourAndPartCode()
        Ui.Run(Sub()
                   Dim m As FrmMain = Ui.StartOn("SAMPLE.VDB5")
                   Dim aSeen As New List(Of String), aWant As New List(Of String)
                   OnNewInvoice(m, "ACME", Sub(f)
                                               Dim cFirst As String = f.lblInvoice.Text
                                               ' The second invoice gets no head action, so only
                                               ' the first carries "UNIT 9".
                                               AnswerHead("BAKER")
                                               f.mnuInvNew.PerformClick()
                                               AnswerLine(Of InvPart)("BP-100", 1)
                                               f.mnuInvParts.PerformClick()
                                               AnswerLine(Of InvLab)("DIAG", 1)
                                               f.mnuInvLabour.PerformClick()
                                               ' The detail search should find the first invoice
                                               ' through its unit number. The labour and part
                                               ' searches should find the second, which is the one
                                               ' with DIAG and BP-100.
                                               aWant.AddRange({cFirst, f.lblInvoice.Text, f.lblInvoice.Text})
                                               For Each a In {Tuple.Create(f.mnuInvFindSearchByDetail, "unit 9"), Tuple.Create(f.mnuInvFindSearchByLabourCode, "diag"),
                                                              Tuple.Create(f.mnuInvFindSearchByPartCode, "bp-1")}
                                                   ' The search text is copied into a local before the
                                                   ' lambda that types it is built.
                                                   Dim cText As String = a.Item2
                                                   Ui.Answer(Of InvSch)(Sub(s)
                                                                            ' Each search is typed in lower case or as part of a
                                                                            ' code, against data stored in upper case.
                                                                            s.txtSearch.Text = cText
                                                                            s.btnSearch.PerformClick()
                                                                            s.btnOK.PerformClick()
                                                                        End Sub)
                                                   a.Item1.PerformClick()
                                                   aSeen.Add(f.lblInvoice.Text)
                                                   ' Stepping back after each find means the labour and
                                                   ' part searches start from the first invoice.
                                                   ' Landing on the second therefore shows that the
                                                   ' search moved the screen.
                                                   f.mnuInvPrevious.PerformClick()
                                               Next
                                           End Sub, Sub(h) h.txtUnitNo.Text = "UNIT 9")
                   Assert.Equal(aWant, aSeen)
                   Ui.ExitProgram(m)
               End Sub)
    End Sub

    <Fact>
    Public Sub ABadDebtIsMarkedAndRemoved()
        Ui.Run(Sub()
                   Dim m As FrmMain = Ui.StartOn("SAMPLE.VDB5")
                   Dim nInv As Long, lShown As Boolean, nBal As Double
                   OnNewInvoice(m, "BAKER", Sub(f)
                                                nInv = CLng(f.lblInvoice.Text)
                                                LabourAndClose(f)
                                                ' The bad-debt form is saved with its defaults.
                                                Ui.Answer(Of BadDebt)(Sub(b) b.btnSave.PerformClick())
                                                ' The same menu item marks the invoice as a bad debt
                                                ' here and removes the mark on the second click.
                                                f.mnuInvStatusMarkRemoveInvoiseDisplayedAsBadDebt.PerformClick()
                                                lShown = f.lblBadDebt.Visible
                                                ' The balance is read while the mark stands.
                                                nBal = Balance("BAKER")
                                                Ui.Answer(Of BadDebt)(Sub(b) b.btnSave.PerformClick())
                                                f.mnuInvStatusMarkRemoveInvoiseDisplayedAsBadDebt.PerformClick()
                                            End Sub)
                   ' Marked, the invoice leaves the customer's balance; removed, it comes back.
                   Assert.True(lShown)
                   ' While marked, the invoice no longer counts in BAKER's balance.
                   Assert.Equal(0.0, nBal, 2)
                   Assert.False(CBool(Value("SELECT BADDEBT FROM INVOICE WHERE INVOICE = " & nInv)))
                   ' The as-of date is cleared. Empty or NULL both read as "" through Value.
                   Assert.Equal("", Value("SELECT ASOFBD FROM INVOICE WHERE INVOICE = " & nInv))
                   Assert.Equal(Inv("TOTAL", nInv), Balance("BAKER"), 2)
                   Ui.ExitProgram(m)
               End Sub)
    End Sub

    <Fact>
    Public Sub TheEnvelopeIsAddressedToTheCustomer()
        Ui.Run(Sub()
                   Dim m As FrmMain = Ui.StartOn("SAMPLE.VDB5")
                   Dim cName As String = Nothing, cAttn As String = Nothing
                   OnNewInvoice(m, "BAKER", Sub(f)
                                                Ui.Answer(Of FrmEnv)(Sub(v)
                                                                         ' The print dialog is cancelled: the envelope is laid out before it.
                                                                         Ui.Answer(Function(d) d IsNot v, Sub(d) Ui.Press(d, "Cancel"))
                                                                         v.btnPrint.PerformClick()
                                                                         ' The report fields are read after Print has laid
                                                                         ' the envelope out.
                                                                         cName = v.C1RepEnv.Fields("Name").Text
                                                                         cAttn = v.C1RepEnv.Fields("CONTACT").Text
                                                                         v.btnExit.PerformClick()
                                                                     End Sub)
                                                f.mnuInvPrintAddressOnEnvelope.PerformClick()
                                            End Sub)
                   Assert.Equal("BAKER FARMS", cName)
                   Assert.Equal("Attn: SAM BAKER", cAttn)
                   Ui.ExitProgram(m)
               End Sub)
    End Sub

    <Fact>
    Public Sub TheCustomersOutstandingInvoicesArePreviewed()
        Ui.Run(Sub()
                   Dim m As FrmMain = Ui.StartOn("SAMPLE.VDB5")
                   Dim nInv As Long, cText As String = Nothing
                   OnNewInvoice(m, "BAKER", Sub(f)
                                                nInv = CLng(f.lblInvoice.Text)
                                                LabourAndClose(f)
                                                ' The print form may be preceded by a message box,
                                                ' so AnswerPast is used. The preview answer is
                                                ' queued inside it, before Preview is pressed.
                                                AnswerPast(Of PrCRunTot)(Sub(p)
                                                                            AnswerPast(Of PreviewNew)(Sub(v)
                                                                                                         ' The preview's document is turned into text by the
                                                                                                         ' helper in InvoiceReportsTests so its contents can
                                                                                                         ' be searched.
                                                                                                         cText = InvoiceReportsTests.DocText(v.C1PInv.Document)
                                                                                                         v.btnExit.PerformClick()
                                                                                                     End Sub)
                                                                            p.btnPreview.PerformClick()
                                                                            p.btnExit.PerformClick()
                                                                        End Sub)
                                                f.mnuInvPrintAllOutstanding.PerformClick()
                                            End Sub)
                   ' The outstanding list names the closed invoice and shows its total in the
                   ' invoice format.
                   Assert.Contains(CStr(nInv), cText)
                   Assert.Contains(Format(Inv("TOTAL", nInv), "$###,###,##0.00"), cText)
                   Ui.ExitProgram(m)
               End Sub)
    End Sub

    <Fact>
    Public Sub TheCreditCardAuthorizationFormNamesTheInvoiceAndItsTotal()
        Ui.Run(Sub()
                   Dim m As FrmMain = Ui.StartOn("SAMPLE.VDB5")
                   Dim nInv As Long, cText As String = Nothing
                   OnNewInvoice(m, "BAKER", Sub(f)
                                                nInv = CLng(f.lblInvoice.Text)
                                                LabourAndClose(f)
                                                ' The form opens a preview directly, with no print
                                                ' form before it.
                                                AnswerPast(Of PreviewNew)(Sub(v)
                                                                             cText = InvoiceReportsTests.DocText(v.C1PInv.Document)
                                                                             v.btnExit.PerformClick()
                                                                         End Sub)
                                                f.mnuInvPaymentOnAccountCCForm.PerformClick()
                                            End Sub)
                   ' The form carries the invoice number and the total, formatted as on the
                   ' invoice screen.
                   Assert.Contains("Invoice #: " & nInv, cText)
                   Assert.Contains("Amount: " & Format(Inv("TOTAL", nInv), "$###,###,##0.00"), cText)
                   Assert.Contains("Card Number:", cText)
                   Ui.ExitProgram(m)
               End Sub)
    End Sub

    <Fact>
    Public Sub TheInvoiceIsEMailedOnlyThroughAnOutgoingServer()
        Ui.Run(Sub()
                   Dim m As FrmMain = Ui.StartOn("SAMPLE.VDB5")
                   Dim cTo As String = Nothing, cAttach As String = Nothing, cSubject As String = Nothing
                   OnNewInvoice(m, "ACME", Sub(f)
                                               AnswerLine(Of InvPart)("AF-20", 1)
                                               f.mnuInvParts.PerformClick()
                                               AnswerPast(Of PrInvoice)(Sub(p)
                                                                           ' A box titled "E-Mail Invoice" comes before the
                                                                           ' e-mail form, and it is answered Yes.
                                                                           Ui.AnswerBox("Yes")
                                                                           AnswerPast(Of EMail)(Sub(x)
                                                                                                   cTo = x.txtEMailTo.Text
                                                                                                   cAttach = x.txtAttach.Text
                                                                                                   cSubject = x.txtSubject.Text
                                                                                                   ' This OK answers the first refusal, since no
                                                                                                   ' outgoing server is set yet.
                                                                                                   Ui.AnswerBox("OK")
                                                                                                   x.btnEmail.PerformClick()
                                                                                                   ' A server no one answers on: with a sender, the send fails, says so, and the form closes.
                                                                                                   SysVar.TSysValueTable.First()
                                                                                                   ' An outgoing server is now set, but nothing listens
                                                                                                   ' at this address.
                                                                                                   SysVar.TSysValueTable.PutString("EMailServer", "127.0.0.1")
                                                                                                   SysVar.TSysValueTable.Post()
                                                                                                   ' The server is set but the sender is not, so this
                                                                                                   ' OK answers the second refusal.
                                                                                                   Ui.AnswerBox("OK")
                                                                                                   x.btnEmail.PerformClick()
                                                                                                   x.txtFrom.Text = "shop@example.com"
                                                                                                   ' With a sender the send is attempted. It fails, and
                                                                                                   ' this OK answers the failure message.
                                                                                                   Ui.AnswerBox("OK")
                                                                                                   x.btnEmail.PerformClick()
                                                                                               End Sub)
                                                                           ' The e-mail form closes after the failed send, so
                                                                           ' this click returns to the print form.
                                                                           p.btnEMail.PerformClick()
                                                                           ' A sender that is no address: the send fails, says so, and the form closes too.
                                                                           Ui.AnswerBox("Yes")
                                                                           AnswerPast(Of EMail)(Sub(x)
                                                                                                   x.txtFrom.Text = "shop at example.com"
                                                                                                   Ui.AnswerBox("OK")
                                                                                                   ' The malformed sender also makes the send fail, and
                                                                                                   ' this OK answers that message.
                                                                                                   x.btnEmail.PerformClick()
                                                                                               End Sub)
                                                                           p.btnEMail.PerformClick()
                                                                           p.BtnExit.PerformClick()
                                                                       End Sub)
                                               f.mnuInvPrintInvoice.PerformClick()
                                           End Sub)
                   ' The invoice goes out as a PDF to the customer; the send is refused without a server or a sender.
                   Assert.Equal("pat@example.com", cTo)
                   ' The attachment is a file that was written and has content.
                   Assert.True(New IO.FileInfo(cAttach).Length > 0)
                   Assert.StartsWith("Re: Invoice Number", cSubject)
                   ' In order, the entries are: the new-invoice offer; the first "E-Mail Invoice"
                   ' box; the missing-server and missing-sender refusals; the first failure
                   ' message; the second "E-Mail Invoice" box; and the second failure message.
                   Assert.Equal({"Invoice", "E-Mail Invoice", "Missing Outgoing Server Name", "Missing From Email Address", "ALRORIA", "E-Mail Invoice", "ALRORIA"}, Ui.Seen)
                   Ui.ExitProgram(m)
               End Sub)
    End Sub

    <Fact>
    Public Sub DeductibleAndInsuredAreKeptOnTheInvoice()
        Ui.Run(Sub()
                   Dim m As FrmMain = Ui.StartOn("SAMPLE.VDB5")
                   Dim nInv As Long
                   OnNewInvoice(m, "BAKER", Sub(f)
                                                nInv = CLng(f.lblInvoice.Text)
                                                Ui.Answer(Of FrmDed)(Sub(d)
                                                                         ' Both fields are set and then saved in one answer.
                                                                         d.txtInsured.Text = "FARM MUTUAL"
                                                                         d.C1NDeductible.Value = 500
                                                                         d.btnSave.PerformClick()
                                                                     End Sub)
                                                f.mnuInvDeductibleInsured.PerformClick()
                                            End Sub)
                   Assert.Equal("FARM MUTUAL", Value("SELECT INSURED FROM INVOICE WHERE INVOICE = " & nInv))
                   ' The deductible is kept exactly as entered, 500.00.
                   Assert.Equal(500.0, Inv("DEDUCTIBLE", nInv), 2)
                   Ui.ExitProgram(m)
               End Sub)
    End Sub

    <Fact>
    Public Sub ADebitNoteRaisesWhatIsOwed()
        Ui.Run(Sub()
                   Dim m As FrmMain = Ui.StartOn("SAMPLE.VDB5")
                   Dim nInv As Long
                   OnNewInvoice(m, "BAKER", Sub(f)
                                                nInv = CLng(f.lblInvoice.Text)
                                                LabourAndClose(f)
                                            End Sub)
                   Dim nTot As Double = Inv("TOTAL", nInv)
                   ' The Debit / Credit Note item first asks which invoice to use, and it is given
                   ' the closed one.
                   Ui.Answer(Of SchQInv)(Sub(s)
                                             s.C1NSchInv.Value = nInv
                                             s.btnOK.PerformClick()
                                         End Sub)
                   ' "Yes" picks the debit note. InvoiceJobsRefuseWhatTheyCannotDo answers "No"
                   ' and gets a box titled "Credit Note - Invoice" followed by the number.
                   Ui.AnswerBox("Yes")
                   Ui.Answer(Of DCInvDet)(Sub(d)
                                              d.C1NPartsAdj.Value = 10
                                              d.txtNotes.Text = "CORE CHARGE"
                                              ' The save asks for confirmation, so this "Yes" is
                                              ' queued before Save is pressed.
                                              Ui.AnswerBox("Yes")
                                              d.btnSave.PerformClick()
                                          End Sub)
                   m.mnuReceiptsDBCR.PerformClick()
                   ' A parts adjustment of 10 is stored as the invoice's debit.
                   Assert.Equal(10.0, Inv("DEBIT", nInv), 2)
                   ' The debit adds to what is owed: the total plus 10.00.
                   Assert.Equal(nTot + 10.0, Inv("OUTSTAND", nInv), 2)
                   ' A debit note is an "X" transaction, as the statements and receipts read it.
                   Assert.Equal("X", Value("SELECT TRANSTYPE FROM TRANS WHERE TOTAL = 10 AND INVOICE = " & nInv))
                   ' BAKER's balance goes up by the debit as well.
                   Assert.Equal(nTot + 10.0, Balance("BAKER"), 2)
                   Ui.ExitProgram(m)
               End Sub)
    End Sub

    <Fact>
    Public Sub TheWorkOrderOfAnInvoiceIsPrintedFromIt()
        Ui.Run(Sub()
                   Dim m As FrmMain = Ui.StartOn("SAMPLE.VDB5")
                   Dim cText As String = Nothing
                   ' The work-order screen is answered in full before its menu click. The new work
                   ' order's header and details are queued before New is pressed.
                   Ui.Answer(Of FrmWO)(Sub(w)
                                           Ui.Answer(Of EditWD)(Sub(d)
                                                                    d.txtCust_Id.Text = "BAKER"
                                                                    d.txtCompany.Text = "BAKER FARMS"
                                                                    d.btnSave.PerformClick()
                                                                End Sub)
                                           Ui.Answer(Of WODet)(Sub(d)
                                                                   d.txtJobs.Text = "REPLACE FRONT BRAKES"
                                                                   d.btnSave.PerformClick()
                                                               End Sub)
                                           w.mnuWONew.PerformClick()
                                           ' Two boxes come before the invoice screen when a work
                                           ' order is turned into an invoice, and both are
                                           ' answered Yes.
                                           Ui.AnswerBox("Yes")
                                           Ui.AnswerBox("Yes")
                                           ' The invoice screen opened from the work order can
                                           ' print that work order, unlike an invoice started on
                                           ' its own.
                                           Ui.Answer(Of FrmInv)(Sub(f)
                                                                    AnswerPast(Of PrWO)(Sub(p)
                                                                                           AnswerPast(Of PreviewNew)(Sub(v)
                                                                                                                        cText = InvoiceReportsTests.DocText(v.C1PInv.Document)
                                                                                                                        v.btnExit.PerformClick()
                                                                                                                    End Sub)
                                                                                           p.btnPreview.PerformClick()
                                                                                           p.BtnExit.PerformClick()
                                                                                       End Sub)
                                                                    ' The print form's answer, and the preview answer
                                                                    ' inside it, are queued before this click.
                                                                    f.mnuInvPrintWorkOrder.PerformClick()
                                                                    f.mnuInvExit.PerformClick()
                                                                End Sub)
                                           w.mnuWOToInvoice.PerformClick()
                                           w.mnuWOExit.PerformClick()
                                       End Sub)
                   m.mnuWorkOrder.PerformClick()
                   ' The preview text carries the job entered on the work order.
                   Assert.Contains("REPLACE FRONT BRAKES", cText)
                   Ui.ExitProgram(m)
               End Sub)
    End Sub

    <Fact>
    Public Sub InvoiceJobsRefuseWhatTheyCannotDo()
        Ui.Run(Sub()
                   Dim m As FrmMain = Ui.StartOn("SAMPLE.VDB5")
                   Dim nInv As Long
                   OnNewInvoice(m, "BAKER", Sub(f)
                                                nInv = CLng(f.lblInvoice.Text)
                                                ' Not closed yet; not from a work order; a bad amount of supplies; no search text.
                                                Ui.AnswerBox("OK")
                                                f.mnuInvPaymentOnAccountOverdueChargesApply.PerformClick()
                                                ' The invoice did not come from a work order, so
                                                ' printing one is refused.
                                                Ui.AnswerBox("OK")
                                                f.mnuInvPrintWorkOrder.PerformClick()
                                                ' "ABC" is not an amount, so the supplies are
                                                ' refused after it is typed.
                                                AnswerInput("Shop Supplies", "ABC")
                                                Ui.AnswerBox("OK")
                                                f.mnuInvEditShopSupplies.PerformClick()
                                                Ui.Answer(Of InvSch)(Sub(s)
                                                                         ' Searching with an empty text box is refused, and
                                                                         ' Cancel then leaves the search form.
                                                                         Ui.AnswerBox("OK")
                                                                         s.btnSearch.PerformClick()
                                                                         s.btnCancel.PerformClick()
                                                                     End Sub)
                                                f.mnuInvFindSearchByPartCode.PerformClick()
                                                ' Closed: a bad interest rate; a bad debt with no date.
                                                LabourAndClose(f)
                                                ' Now closed and past due, the invoice reaches the
                                                ' rate check, and "ABC" is refused.
                                                AnswerInput("Overdue Charges", "ABC")
                                                Ui.AnswerBox("OK")
                                                f.mnuInvPaymentOnAccountOverdueChargesApply.PerformClick()
                                                Ui.Answer(Of BadDebt)(Sub(b)
                                                                          ' The as-of date is cleared to null, so Save refuses
                                                                          ' it and Cancel leaves the form.
                                                                          b.C1DAsOfBD.ValueIsDbNull = True
                                                                          Ui.AnswerBox("OK")
                                                                          b.btnSave.PerformClick()
                                                                          b.btnCancel.PerformClick()
                                                                      End Sub)
                                                f.mnuInvStatusMarkRemoveInvoiseDisplayedAsBadDebt.PerformClick()
                                                ' A cash sale has no on-account list.
                                                AnswerHead("")
                                                f.mnuInvNew.PerformClick()
                                                Ui.AnswerBox("OK")
                                                f.mnuInvPrintAllOutstanding.PerformClick()
                                            End Sub, Sub(h) h.C1DDueDate.Value = Today.AddDays(-31))
                   ' A credit note with nothing in it.
                   Ui.Answer(Of SchQInv)(Sub(s)
                                             s.C1NSchInv.Value = nInv
                                             s.btnOK.PerformClick()
                                         End Sub)
                   ' "No" picks the credit note, which is titled with the invoice number.
                   Ui.AnswerBox("No")
                   Ui.Answer(Of DCInvDet)(Sub(d)
                                              ' Saving a credit note with nothing entered is
                                              ' refused, and Cancel leaves the form.
                                              Ui.AnswerBox("OK")
                                              d.btnSave.PerformClick()
                                              d.btnCancel.PerformClick()
                                          End Sub)
                   m.mnuReceiptsDBCR.PerformClick()
                   ' The expected entries run from the offer through each refusal in the order the
                   ' clicks were made, ending with the debit/credit question and the credit note
                   ' form.
                   Assert.Equal({"Invoice", "Overdue Charges", "Print Work Order", "Shop Supplies", "Search Invoice", "Close Invoice", "Overdue Charges",
                                 "Mark Invoices as Bad Debt", "Print Outstanding Invoices", "Debit / Credit Note", "Credit Note - Invoice " & nInv}, Ui.Seen)
                   ' None of the refused jobs left an amount: no interest, no supplies and no
                   ' credit.
                   Assert.Equal(0.0, Inv("INTEREST", nInv) + Inv("SUPPLIES", nInv) + Inv("CREDIT", nInv), 2)
                   ' The refused bad debt left the invoice unmarked.
                   Assert.False(CBool(Value("SELECT BADDEBT FROM INVOICE WHERE INVOICE = " & nInv)))
                   Ui.ExitProgram(m)
               End Sub)
    End Sub

    ''' <summary>
    ''' Holds the invoice number that BadLines reads from the screen, so the test that answers with
    ''' BadLines can query that invoice after the screen closes.
    ''' </summary>
    Private nBadInv As Long

    ''' <summary>Lines with no code, an unknown code or no quantity, then a labour line that adds its part.</summary>
    Private Sub BadLines(ByVal f As FrmInv)
        ' The number is read first, while the screen shows the new invoice.
        nBadInv = CLng(f.lblInvoice.Text)
        ' Each refused Add keeps the part form open, so all three tries are made in one answer,
        ' with an OK queued before each.
        Ui.Answer(Of InvPart)(Sub(p)
                                  ' No part number, an unknown one, a zero quantity.
                                  Ui.AnswerBox("OK")
                                  p.btnAdd.PerformClick()
                                  p.txtCode.Text = "NOSUCH"
                                  Ui.AnswerBox("OK")
                                  p.btnAdd.PerformClick()
                                  p.txtCode.Text = "OF-10"
                                  ' A known part with a quantity of zero is refused too.
                                  p.C1NQty.Value = 0
                                  Ui.AnswerBox("OK")
                                  p.btnAdd.PerformClick()
                                  p.btnExit.PerformClick()
                              End Sub)
        f.mnuInvParts.PerformClick()
        ' An unknown labour code is refused in the same way.
        Ui.Answer(Of InvLab)(Sub(p)
                                 p.txtCode.Text = "NOSUCH"
                                 Ui.AnswerBox("OK")
                                 p.btnAdd.PerformClick()
                                 p.btnExit.PerformClick()
                             End Sub)
        f.mnuInvLabour.PerformClick()
        ' A labour code on an invoice cannot be deleted.
        AnswerLine(Of InvLab)("OIL", 1)
        f.mnuInvLabour.PerformClick()
        ' Exit closes the screen so the header's Save, and then the main-menu click, can return.
        f.mnuInvExit.PerformClick()
    End Sub
    <Fact>
    Public Sub ADollarDiscountKeepsTheLabourPst()
        Ui.Run(Sub()
                   Dim m As FrmMain = Ui.StartOn("SAMPLE.VDB5")
                   Dim nInv As Long, nPst As Double
                   OnNewInvoice(m, "BAKER", Sub(f)
                                                nInv = CLng(f.lblInvoice.Text)
                                                ' Two parts and two labour lines are added one per
                                                ' menu click, because each AnswerLine adds one line.
                                                For Each c As String In {"BP-100", "AF-20"}
                                                    AnswerLine(Of InvPart)(c, 1)
                                                    f.mnuInvParts.PerformClick()
                                                Next
                                                For Each c As String In {"SHOP", "DIAG"}
                                                    AnswerLine(Of InvLab)(c, 1)
                                                    f.mnuInvLabour.PerformClick()
                                                Next
                                                ' PST is read before the discount so it can be
                                                ' compared afterwards.
                                                nPst = Inv("PST", nInv)
                                                Ui.Answer(Of FrmDiscount)(Sub(d)
                                                                              ' The discount is a dollar amount, not a percentage.
                                                                              d.C1NDiscount.Value = 20
                                                                              d.btnSave.PerformClick()
                                                                          End Sub)
                                                f.mnuInvEditDiscount.PerformClick()
                                            End Sub)
                   ' The $20.00 comes off the subtotal; each labour line keeps its PST.
                   Assert.Equal(Math.Round(Inv("LABOUR", nInv) * SysFunc.GetPSTPercent(Today), 2), CDbl(Value("SELECT SUM(PST) FROM INVLAB WHERE INVOICE = " & nInv)), 2)
                   Assert.Equal(nPst, Inv("PST", nInv), 2)
                   ' The total is the parts plus the labour, less 20.00, plus GST, plus the PST
                   ' from before the discount.
                   Assert.Equal(Inv("PARTS", nInv) + Inv("LABOUR", nInv) - 20 + Inv("GST", nInv) + nPst, Inv("TOTAL", nInv), 2)
                   Ui.ExitProgram(m)
               End Sub)
    End Sub
    <Fact>
    Public Sub ALabourDiscountIsTakenOnceOnEverySave()
        Ui.Run(Sub()
                   Dim m As FrmMain = Ui.StartOn("SAMPLE.VDB5")
                   Dim nInv As Long, cSaved As String = Nothing
                   ' DiscLabour is posted on before the screen opens, so the percentage is taken
                   ' from the labour.
                   SysVar.TSysValueTable.First()
                   SysVar.TSysValueTable.PutBoolean("DiscLabour", True)
                   SysVar.TSysValueTable.Post()
                   OnNewInvoice(m, "BAKER", Sub(f)
                                                nInv = CLng(f.lblInvoice.Text)
                                                ' Three OF-10 make 59.85 of parts, and 1.5 hours of
                                                ' SHOP make 180.00 of labour.
                                                AnswerLine(Of InvPart)("OF-10", 3)
                                                f.mnuInvParts.PerformClick()
                                                AnswerLine(Of InvLab)("SHOP", 1.5)
                                                f.mnuInvLabour.PerformClick()
                                                Ui.Answer(Of FrmDiscount)(Sub(d)
                                                                              d.C1NDispPer.Value = 10
                                                                              d.btnSave.PerformClick()
                                                                          End Sub)
                                                f.mnuInvEditDiscount.PerformClick()
                                                ' A line added while the discount stands, then Save with nothing changed.
                                                AnswerLine(Of InvLab)("DIAG", 0.5)
                                                f.mnuInvLabour.PerformClick()
                                                ' Saving with nothing changed must take the 10 % of
                                                ' the new labour once, not apply it again on top of
                                                ' the earlier discount.
                                                Ui.Answer(Of FrmDiscount)(Sub(d) d.btnSave.PerformClick())
                                                f.mnuInvEditDiscount.PerformClick()
                                                ' The four amounts are joined as fixed two-decimal
                                                ' text so they can be compared in one string.
                                                cSaved = String.Join(" ", From c In {"SUBTOT", "GST", "PST", "TOTAL"} Select Format(Inv(c, nInv), "0.00"))
                                                Ui.Answer(Of FrmDiscount)(Sub(d)
                                                                              ' The dollar amount cleared clears the percentage too.
                                                                              d.C1NDiscount.Value = 0
                                                                              ' The box is left before Save, as it would be when a
                                                                              ' user tabs away from it.
                                                                              ReceiptsTests.Leave(d.C1NDiscount)
                                                                              d.btnSave.PerformClick()
                                                                          End Sub)
                                                f.mnuInvEditDiscount.PerformClick()
                                            End Sub)
                   ' $25.00 (10 % of 250.00) off the labour, whose PST is taken on 225.00 once.
                   Assert.Equal("284.85 14.24 17.09 316.18", cSaved)
                   ' With the discount cleared, the subtotal is back to 309.85, and with its taxes
                   ' it comes to 343.93.
                   Assert.Equal(343.93, Inv("TOTAL", nInv), 2)
                   Ui.ExitProgram(m)
               End Sub)
    End Sub
    <Fact>
    Public Sub AnInvoiceForAVehicleOnFileTakesThatVehicle()
        Ui.Run(Sub()
                   Dim m As FrmMain = Ui.StartOn("SAMPLE.VDB5")
                   Dim nInv As Long
                   ' The head action fills the unit, vehicle id and plate of a truck ACME already
                   ' has on file.
                   OnNewInvoice(m, "ACME", Sub(f) nInv = CLng(f.lblInvoice.Text), Sub(h)
                                                                                       h.txtUnitNo.Text = "UNIT 1"
                                                                                       h.txtVeh_Id.Text = "1FUJA6CV12LJ00001"
                                                                                       h.txtPlateNo.Text = "ABC123"
                                                                                   End Sub)
                   ' The invoice takes that truck's id and model from the file.
                   Assert.Equal("1|CASCADIA", Value("SELECT TRUCKID || '|' || MODEL FROM INVOICE WHERE INVOICE = " & nInv))
                   ' ACME still has two trucks, so no new truck was added.
                   Assert.Equal("2", Value("SELECT COUNT(*) FROM TRUCK WHERE CUST_ID = 'ACME'"))
                   Ui.ExitProgram(m)
               End Sub)
    End Sub

    <Fact>
    Public Sub TheCustomersEMailLinkOpensTheEMailScreen()
        Ui.Run(Sub()
                   Dim m As FrmMain = Ui.StartOn("SAMPLE.VDB5")
                   Dim aShown As New List(Of String)
                   OnNewInvoice(m, "ACME", Sub(f)
                                               ' The send goes to the server of the e-mail defaults and says how it went.
                                               SysVar.TSysValueTable.First()
                                               ' A server is set, but nothing answers at this
                                               ' address.
                                               SysVar.TSysValueTable.PutString("EMailServer", "127.0.0.1")
                                               SysVar.TSysValueTable.Post()
                                               ' One answer catches either the e-mail form or a
                                               ' message box, whichever appears first.
                                               Ui.Answer(Function(x) TypeOf x Is EMail OrElse x.GetType().Name = "MessageBoxForm",
                                                         Sub(x)
                                                             ' A message box has no txtEMailTo, so the
                                                             ' null-conditional gives Nothing there instead of
                                                             ' throwing.
                                                             aShown.Add(x.Text & " " & x.Controls.Find("txtEMailTo", True).FirstOrDefault()?.Text)
                                                             Ui.Press(x, "OK")
                                                             ' Only the e-mail form goes on to a send. A message
                                                             ' box is just dismissed.
                                                             If Not TypeOf x Is EMail Then Exit Sub
                                                             CType(x, EMail).txtFrom.Text = "shop@example.com"
                                                             ' The failed send's message is answered by this
                                                             ' queued OK.
                                                             Ui.AnswerBox("OK")
                                                             CType(x, EMail).btnEmail.PerformClick()
                                                         End Sub)
                                               ' OnLinkClicked is protected, so it is invoked by
                                               ' reflection with the first link. This raises
                                               ' LinkClicked as a click on the link would.
                                               GetType(LinkLabel).GetMethod("OnLinkClicked", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f.llEMail, {New LinkLabelLinkClickedEventArgs(f.llEMail.Links(0))})
                                           End Sub)
                   ' Only the e-mail form reached this answer, addressed to ACME's contact.
                   Assert.Equal({"E-Mail pat@example.com"}, aShown)
                   ' Two entries are expected: the offer of a new invoice and the failed send's
                   ' message.
                   Assert.Equal(2, Ui.Seen.Count)
                   Ui.ExitProgram(m)
               End Sub)
    End Sub

    ''' <summary>Every item of the invoice menu bar stands on it, up to Exit.</summary>
    <Fact>
    Public Sub TheInvoiceMenuItemsCanBeSeen()
        Ui.Run(Sub()
                   Dim m As FrmMain = Ui.StartOn("SAMPLE.VDB5")
                   ' Main placement means each item sits on the bar itself rather than in the
                   ' overflow.
                   OnNewInvoice(m, "BAKER", Sub(f) Assert.All(f.MSInvMenu.Items.Cast(Of ToolStripItem), Sub(i) Assert.Equal(ToolStripItemPlacement.Main, i.Placement)))
                   Ui.ExitProgram(m)
               End Sub)
    End Sub
End Class
