''' <summary>
''' The main menu's Print Invoice: the quick search finds an invoice made through the invoice
''' screen and hands it to the invoice print screen.
''' </summary>
Public Class InvoicePrintTests

    <Fact>
    Public Sub PrintInvoiceFindsTheInvoiceAndPreviewsIt()
        Ui.Run(Sub()
                   Dim m As FrmMain = Ui.StartOn("SAMPLE.VDB5")
                   Dim nInv As Long, nFound As Long, cShown As String = ""
                   Ui.AnswerBox("Yes")
                   Ui.Answer(Of InvHead)(Sub(h)
                                             h.txtCust_Id.Text = "ACME"
                                             h.txtCompany.Text = "ACME CO"
                                             h.btnSave.PerformClick()
                                         End Sub)
                   Ui.Answer(Of FrmInv)(Sub(f)
                                            nInv = CLng(f.lblInvoice.Text)
                                            f.mnuInvExit.PerformClick()
                                        End Sub)
                   m.mnuInvoicing.PerformClick()
                   Ui.Answer(Of SchQInv)(Sub(s)
                                             s.C1NSchInv.Value = nInv + 1
                                             s.btnOK.PerformClick()
                                         End Sub)
                   Ui.AnswerBox("OK")
                   Ui.Answer(Of SchQInv)(Sub(s)
                                             s.C1NSchInv.Value = nInv
                                             s.btnOK.PerformClick()
                                         End Sub)
                   Ui.Answer(Of PrInvoice)(Sub(p)
                                               p.btnPreview.PerformClick()
                                               nFound = DBFOpen.GetInt64Data(SysVar.TInvoiceTable, "Invoice")
                                               p.BtnExit.PerformClick()
                                           End Sub)
                   Ui.Answer(Of PreviewNew)(Sub(v)
                                                cShown = v.Text
                                                v.btnExit.PerformClick()
                                            End Sub)
                   m.mnuPrintInvoice.PerformClick()
                   Assert.Equal({"Invoice", "Search Invoice"}, Ui.Seen)
                   Assert.Equal(nInv, nFound)
                   Assert.Equal("Print Invoice", cShown)
                   Ui.ExitProgram(m)
               End Sub)
    End Sub
End Class
