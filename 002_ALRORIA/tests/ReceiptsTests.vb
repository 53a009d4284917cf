''' <summary>
''' Receipts and payables from the program's start on SAMPLE.VDB5: a payment on an invoice made
''' through Invoicing and its reversal; a payables invoice paid by cheque and the payment reversed.
''' </summary>
Public Class ReceiptsTests

    Private Shared Function Q(ByVal cSql As String, ParamArray a() As Object) As DataTable
        Return EditTable.SqlTable(cSql, a)
    End Function

    ''' <summary>Leaves a field as the user does: its Leave and Validating handlers run.</summary>
    Private Shared Function Leave(ByVal c As Control) As Boolean
        Dim ce As New System.ComponentModel.CancelEventArgs
        GetType(Control).GetMethod("OnLeave", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(c, {EventArgs.Empty})
        GetType(Control).GetMethod("OnValidating", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(c, {ce})
        Return Not ce.Cancel
    End Function

    ''' <summary>
    ''' Presses a button on the next message box; a "No printers are installed." box that printing
    ''' opens on a machine without a printer is closed on the way.
    ''' </summary>
    Private Shared Sub Box(ByVal caption As String)
        Ui.Answer(Function(f As Form) As Boolean
                      If f.GetType().Name <> "MessageBoxForm" Then Return False
                      If f.Text <> "Print" Then Return True
                      Ui.Press(f, "OK")
                      Return False
                  End Function, Sub(f)
                                    Ui.Seen.Add(f.Text)
                                    Ui.Press(f, caption)
                                End Sub)
    End Sub

    ''' <summary>Invoicing: a new invoice for ACME with shop supplies of 100, closed and posted.</summary>
    Private Shared Sub MakeInvoice(ByVal m As FrmMain)
        Ui.AnswerBox("Yes")
        Ui.Answer(Of InvHead)(Sub(h)
                                  h.txtCust_Id.Text = "ACME"
                                  Leave(h.txtCust_Id)
                                  h.btnSave.PerformClick()
                              End Sub)
        Ui.Answer(Of FrmInv)(Sub(f)
                                 Ui.Answer(Function(b) TypeOf b.Controls.OfType(Of Control).FirstOrDefault(Function(c) TypeOf c Is TextBox) Is TextBox And b.GetType().Assembly IsNot GetType(FrmInv).Assembly,
                                           Sub(b)
                                               b.Controls.OfType(Of TextBox).First().Text = "100"
                                               Ui.Press(b, "OK")
                                           End Sub)
                                 f.mnuInvEditShopSupplies.PerformClick()
                                 Ui.AnswerBox("Yes")
                                 f.mnuInvStatusCloseDisplayedInvoice.PerformClick()
                                 f.mnuInvExit.PerformClick()
                             End Sub)
        m.mnuInvoicing.PerformClick()
    End Sub

    <Fact>
    Public Sub APaymentOnAnInvoiceIsPostedAndReversed()
        Ui.Run(Sub()
                   Dim m As FrmMain = Ui.StartOn("SAMPLE.VDB5")
                   MakeInvoice(m)
                   Dim nInv As Long = CLng(Q("SELECT INVOICE FROM INVOICE").Rows(0)(0))
                   Dim nTotal As Double = CDbl(Q("SELECT TOTAL FROM INVOICE").Rows(0)(0))
                   Assert.True(nTotal > 100)
                   Ui.Answer(Of PayInv)(Sub(f)
                                            f.txtSchCustCode.Text = "ACME"
                                            Assert.True(Leave(f.txtSchCustCode))
                                            f.C1NAmount.Value = 60.0
                                            f.btnDistribute.PerformClick()
                                            Assert.Equal(1, f.DbGPay.Splits(0).Rows.Count)
                                            f.btnPayAll.PerformClick()
                                            Ui.AnswerBox("Yes")
                                            Ui.AnswerBox("No")
                                            f.btnPost.PerformClick()
                                            f.BtnExit.PerformClick()
                                        End Sub)
                   m.mnuReceiptsApplyPayments.PerformClick()
                   Dim dt As DataTable = Q("SELECT AMT_PAID, OUTSTAND FROM INVOICE WHERE INVOICE = @I", "@I", nInv)
                   Assert.Equal(60.0, CDbl(dt.Rows(0)(0)))
                   Assert.Equal(nTotal - 60, CDbl(dt.Rows(0)(1)), 2)
                   Assert.Equal(60.0, CDbl(Q("SELECT AMOUNT FROM CASH").Rows(0)(0)))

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
                   dt = Q("SELECT AMT_PAID, OUTSTAND, STATUS FROM INVOICE WHERE INVOICE = @I", "@I", nInv)
                   Assert.Equal(0.0, CDbl(dt.Rows(0)(0)))
                   Assert.Equal(nTotal, CDbl(dt.Rows(0)(1)), 2)
                   Assert.Equal(0L, CLng(Q("SELECT COUNT(*) FROM CASH").Rows(0)(0)))
                   Assert.Equal(0L, CLng(Q("SELECT COUNT(*) FROM TRANS WHERE TRANSTYPE = 'P'").Rows(0)(0)))
                   Ui.ExitProgram(m)
               End Sub)
    End Sub

    <Fact>
    Public Sub APayablesInvoiceIsPaidByChequeAndThePaymentReversed()
        Ui.Run(Sub()
                   Dim m As FrmMain = Ui.StartOn("SAMPLE.VDB5")
                   Ui.Answer(Of FrmPayable)(Sub(f)
                                                Ui.Answer(Of EditTable)(Sub(ed)
                                                                            For Each kv In {"VENDOR=partsrus", "INVOICENUM=a-1", "AMOUNT=100", "GST=5", "APCODE=parts"}
                                                                                ed.Controls.Find("ctl" & kv.Split("="c)(0), True)(0).Text = kv.Split("="c)(1)
                                                                            Next
                                                                            ed.btnSave.PerformClick()
                                                                        End Sub)
                                                f.btnAdd.PerformClick()
                                                f.btnExit.PerformClick()
                                            End Sub)
                   m.mnuPayablesInvoices.PerformClick()
                   Dim dt As DataTable = Q("SELECT VENDOR, TOTAL, OUTSTAND, STATUS FROM PAYABLE")
                   Assert.Equal("PARTSRUS", dt.Rows(0)(0).ToString.Trim)
                   Assert.Equal(105.0, CDbl(dt.Rows(0)(2)))

                   Ui.Answer(Of APPay)(Sub(f)
                                           f.txtVendor.Text = "PARTSRUS"
                                           Assert.True(Leave(f.txtVendor))
                                           f.CmbPayType.Text = "CHEQUE"
                                           f.C1NAmount.Value = 105.0
                                           f.btnDistribute.PerformClick()
                                           f.btnPayAll.PerformClick()
                                           Box("Yes")
                                           Box("No")
                                           f.btnCheque.PerformClick()
                                           Assert.Equal({"Post Payable Payment", "Print Payment List"}, Ui.Seen)
                                           f.BtnExit.PerformClick()
                                       End Sub)
                   m.mnuPayablesPayments.PerformClick()
                   dt = Q("SELECT AMT_PAID, OUTSTAND, STATUS FROM PAYABLE")
                   Assert.Equal(105.0, CDbl(dt.Rows(0)(0)))
                   Assert.Equal("PAID", dt.Rows(0)(2).ToString.Trim)
                   Assert.Equal(1L, CLng(Q("SELECT COUNT(*) FROM PAYCASH").Rows(0)(0)))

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
End Class
