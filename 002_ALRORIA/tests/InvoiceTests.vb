''' <summary>
''' The invoice screen from the main menu on the sample company (which has no invoice yet): a new
''' invoice, its lines, totals and taxes, discount, notes, posting, re-opening, void, print,
''' browsing and finding, through the screen's own menu items.
''' </summary>
Public Class InvoiceTests

    Private Shared Function Value(ByVal cSql As String) As String
        Dim dt As DataTable = EditTable.SqlTable(cSql)
        If dt.Rows.Count = 0 Then Return Nothing
        Return dt.Rows(0)(0).ToString.Trim
    End Function

    Private Shared Function Inv(ByVal cCol As String, ByVal nInv As Long) As Double
        Return CDbl(Value("SELECT " & cCol & " FROM INVOICE WHERE INVOICE = " & nInv))
    End Function

    ''' <summary>Queues the header of a new invoice for customer cCust (blank: a cash sale).</summary>
    Private Shared Sub AnswerHead(ByVal cCust As String)
        Ui.Answer(Of InvHead)(Sub(h)
                                  h.txtCust_Id.Text = cCust
                                  h.txtCompany.Text = If(cCust = "", "WALK IN", cCust & " CO")
                                  h.btnSave.PerformClick()
                              End Sub)
    End Sub

    Private Shared Sub AnswerLine(Of T As Form)(ByVal cCode As String, ByVal nQty As Double)
        Ui.Answer(Of T)(Sub(f)
                            f.Controls.Find("txtCode", True)(0).Text = cCode
                            CType(f.Controls.Find("C1NQty", True)(0), C1.Win.C1Input.C1NumericEdit).Value = nQty
                            Ui.Press(f, "Add")
                            Ui.Press(f, "Exit")
                        End Sub)
    End Sub

    ''' <summary>Answers the next form of type T, pressing OK on any message box (Mono's "No printers") before it.</summary>
    Private Shared Sub AnswerPast(Of T As Form)(ByVal act As Action(Of T))
        Ui.Answer(Function(f) TypeOf f Is T OrElse f.GetType().Name = "MessageBoxForm",
                  Sub(f)
                      If TypeOf f Is T Then
                          act(CType(f, T))
                      Else
                          Ui.Press(f, "OK")
                          AnswerPast(act)
                      End If
                  End Sub)
    End Sub

    ''' <summary>
    ''' Opens the invoice screen on the empty sample, accepts its offer of a new invoice for cCust,
    ''' runs body on the screen, then closes it.
    ''' </summary>
    Private Shared Sub OnNewInvoice(ByVal m As FrmMain, ByVal cCust As String, ByVal body As Action(Of FrmInv))
        Ui.AnswerBox("Yes")
        AnswerHead(cCust)
        Ui.Answer(Of FrmInv)(Sub(f)
                                 body(f)
                                 f.mnuInvExit.PerformClick()
                             End Sub)
        m.mnuInvoicing.PerformClick()
    End Sub

    <Fact>
    Public Sub ANewInvoiceIsOfferedOnAnEmptyFileAndShown()
        Ui.Run(Sub()
                   Dim m As FrmMain = Ui.StartOn("SAMPLE.VDB5")
                   Dim cShown As String = Nothing, cCity As String = Nothing
                   OnNewInvoice(m, "ACME", Sub(f)
                                               cShown = f.lblInvoice.Text
                                               cCity = f.lblCity.Text
                                           End Sub)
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
                                                nInv = CLng(f.lblInvoice.Text)
                                                AnswerLine(Of InvPart)("BP-100", 2)
                                                f.mnuInvParts.PerformClick()
                                                AnswerLine(Of InvLab)("SHOP", 1.5)
                                                f.mnuInvLabour.PerformClick()
                                                cTotal = f.lblTotal.Text
                                            End Sub)
                   Dim nGst As Double = SysFunc.GetGSTPercent(Today), nPst As Double = SysFunc.GetPSTPercent(Today)
                   Assert.Equal(179.9, Inv("PARTS", nInv), 2)
                   Assert.Equal(180.0, Inv("LABOUR", nInv), 2)
                   Assert.Equal(Math.Round(Inv("SUBTOT", nInv) * nGst, 2), Inv("GST", nInv), 2)
                   Assert.Equal(Math.Round(Inv("SUBTOT", nInv) * nPst, 2), Inv("PST", nInv), 2)
                   Assert.Equal(Inv("SUBTOT", nInv) + Inv("GST", nInv) + Inv("PST", nInv), Inv("TOTAL", nInv), 2)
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
                   SysVar.TSysValueTable.PutBoolean("DiscLabour", True)
                   SysVar.TSysValueTable.Post()
                   OnNewInvoice(m, "BAKER", Sub(f)
                                                nInv = CLng(f.lblInvoice.Text)
                                                AnswerLine(Of InvLab)("SHOP", 2)
                                                f.mnuInvLabour.PerformClick()
                                                Ui.Answer(Of FrmDiscount)(Sub(d)
                                                                              d.C1NDispPer.Value = 10
                                                                              d.C1NDispPer.Focus()
                                                                              d.btnSave.PerformClick()
                                                                          End Sub)
                                                f.mnuInvEditDiscount.PerformClick()
                                            End Sub)
                   Assert.Equal(24.0, Inv("DISCOUNT", nInv), 2)
                   Assert.Equal(216.0, Inv("SUBTOT", nInv), 2)
                   Ui.ExitProgram(m)
               End Sub)
    End Sub

    <Fact>
    Public Sub NotesAreEnteredAndDeleted()
        Ui.Run(Sub()
                   Dim m As FrmMain = Ui.StartOn("SAMPLE.VDB5")
                   Dim nInv As Long, cSaved As String = Nothing
                   OnNewInvoice(m, "", Sub(f)
                                           nInv = CLng(f.lblInvoice.Text)
                                           Ui.Answer(Of InvNote)(Sub(n)
                                                                     n.txtNotes.Text = "CHECK BRAKES AGAIN"
                                                                     n.btnSave.PerformClick()
                                                                 End Sub)
                                           f.mnuInvNotesEnterEditNotes.PerformClick()
                                           cSaved = Value("SELECT NOTES FROM INVNOTE WHERE INVOICE = " & nInv)
                                           Ui.AnswerBox("Yes")
                                           f.mnuInvNotesDeleteNotes.PerformClick()
                                       End Sub)
                   Assert.Equal("CHECK BRAKES AGAIN", cSaved)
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
                                                Ui.AnswerBox("Yes")
                                                f.mnuInvStatusCloseDisplayedInvoice.PerformClick()
                                                cStat = f.lblPosted.Text
                                            End Sub)
                   Dim nTot As Double = Inv("TOTAL", nInv)
                   Assert.Equal("CLOSED", cStat)
                   Assert.Equal(nTot, Inv("OUTSTAND", nInv), 2)
                   Assert.Equal(nTot, CDbl(Value("SELECT TOTAL FROM TRANS WHERE TRANSTYPE = 'I' AND INVOICE = " & nInv)), 2)
                   ' The offsets balance the invoice: the sales and taxes less the discount make the total.
                   Assert.Equal(-nTot, CDbl(Value("SELECT SUM(AMOUNT) FROM OFFSET WHERE INVOICE = " & nInv)), 2)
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
                                                AnswerLine(Of InvLab)("DIAG", 1)
                                                f.mnuInvLabour.PerformClick()
                                                Ui.AnswerBox("Yes")
                                                f.mnuInvStatusCloseDisplayedInvoice.PerformClick()
                                                Ui.AnswerBox("Yes")
                                                f.mnuInvStatusReOpenClosedInvoice.PerformClick()
                                                cStat = f.lblPosted.Text
                                                Ui.AnswerBox("Yes")
                                                f.mnuInvStatusVOIDInvoiceDisplayed.PerformClick()
                                                lVoid = f.lblVoid.Visible
                                            End Sub)
                   Assert.Equal("OPEN", cStat)
                   Assert.True(lVoid)
                   Assert.Equal("1", Value("SELECT COUNT(*) FROM REOPEN WHERE INVOICE = " & nInv))
                   Assert.Equal(0.0, CDbl(Value("SELECT SUM(TOTAL) FROM TRANS WHERE INVOICE = " & nInv)), 2)
                   Assert.Equal(0.0, CDbl(Value("SELECT SUM(AMOUNT) FROM OFFSET WHERE INVOICE = " & nInv)), 2)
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
                                               AnswerLine(Of InvPart)("AF-20", 1)
                                               f.mnuInvParts.PerformClick()
                                               AnswerPast(Of PrInvoice)(Sub(p)
                                                                           AnswerPast(Of PreviewNew)(Sub(v)
                                                                                                        lShown = True
                                                                                                        v.btnExit.PerformClick()
                                                                                                    End Sub)
                                                                           p.btnPreview.PerformClick()
                                                                           p.BtnExit.PerformClick()
                                                                       End Sub)
                                               f.mnuInvPrintInvoice.PerformClick()
                                           End Sub)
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
                                               Dim cFirst As String = f.lblInvoice.Text
                                               AnswerHead("DELTA")
                                               f.mnuInvNew.PerformClick()
                                               aSeen.Add(f.lblCust_Id.Text)
                                               f.mnuInvPrevious.PerformClick()
                                               aSeen.Add(f.lblCust_Id.Text)
                                               f.mnuInvPrevious.PerformClick()
                                               aSeen.Add(f.lblCust_Id.Text)
                                               f.mnuInvNext.PerformClick()
                                               f.mnuInvNext.PerformClick()
                                               aSeen.Add(f.lblCust_Id.Text)
                                               Ui.Answer(Of InvSch)(Sub(s)
                                                                        s.txtSearch.Text = "acm"
                                                                        s.btnSearch.PerformClick()
                                                                        s.btnOK.PerformClick()
                                                                    End Sub)
                                               f.mnuInvFindInvSch.PerformClick()
                                               aSeen.Add(f.lblCust_Id.Text)
                                               Ui.Answer(Of SchQInv)(Sub(s)
                                                                         s.C1NSchInv.Value = CLng(cFirst) + 1
                                                                         s.btnOK.PerformClick()
                                                                     End Sub)
                                               f.mnuInvFindQuickSearch.PerformClick()
                                               aSeen.Add(f.lblCust_Id.Text)
                                           End Sub)
                   Assert.Equal({"DELTA", "ACME", "ACME", "DELTA", "ACME", "DELTA"}, aSeen)
                   Ui.ExitProgram(m)
               End Sub)
    End Sub

    <Fact>
    Public Sub BadInvoiceEntriesAreRefused()
        Ui.Run(Sub()
                   Dim m As FrmMain = Ui.StartOn("SAMPLE.VDB5")
                   Ui.AnswerBox("Yes")
                   Ui.Answer(Of InvHead)(Sub(h)
                                             ' An unknown customer, then no name.
                                             h.txtCust_Id.Text = "NOSUCH"
                                             h.txtCompany.Text = "X"
                                             Ui.AnswerBox("OK")
                                             h.btnSave.PerformClick()
                                             h.txtCust_Id.Text = ""
                                             h.txtCompany.Text = ""
                                             Ui.AnswerBox("OK")
                                             h.btnSave.PerformClick()
                                             h.txtCompany.Text = "WALK IN"
                                             Ui.Answer(Of FrmInv)(AddressOf BadLines)
                                             h.btnSave.PerformClick()
                                         End Sub)
                   m.mnuInvoicing.PerformClick()
                   Assert.Equal(7, Ui.Seen.Count) ' the offer of a new invoice and six refusals
                   Assert.Equal("0", Value("SELECT COUNT(*) FROM INVPART WHERE INVOICE = " & nBadInv & " AND PARTNO <> 'OF-10'"))
                   Assert.Equal("1", Value("SELECT COUNT(*) FROM INVLAB WHERE INVOICE = " & nBadInv))
                   Ui.Answer(Of FrmLabour)(Sub(l)
                                               l.txtFind.Text = "OIL"
                                               Ui.AnswerBox("Yes")
                                               Ui.AnswerBox("OK")
                                               l.btnDel.PerformClick()
                                               l.BtnExit.PerformClick()
                                           End Sub)
                   m.mnuTablesLabourRates.PerformClick()
                   Assert.Contains("Delete Labour Rate Record", Ui.Seen)
                   Assert.Equal("1", Value("SELECT COUNT(*) FROM LABOUR WHERE LABNO = 'OIL'"))
                   Ui.ExitProgram(m)
               End Sub)
    End Sub

    Private nBadInv As Long

    ''' <summary>Lines with no code, an unknown code or no quantity, then a labour line that adds its part.</summary>
    Private Sub BadLines(ByVal f As FrmInv)
        nBadInv = CLng(f.lblInvoice.Text)
        Ui.Answer(Of InvPart)(Sub(p)
                                  ' No part number, an unknown one, a zero quantity.
                                  Ui.AnswerBox("OK")
                                  p.btnAdd.PerformClick()
                                  p.txtCode.Text = "NOSUCH"
                                  Ui.AnswerBox("OK")
                                  p.btnAdd.PerformClick()
                                  p.txtCode.Text = "OF-10"
                                  p.C1NQty.Value = 0
                                  Ui.AnswerBox("OK")
                                  p.btnAdd.PerformClick()
                                  p.btnExit.PerformClick()
                              End Sub)
        f.mnuInvParts.PerformClick()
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
        f.mnuInvExit.PerformClick()
    End Sub
End Class
