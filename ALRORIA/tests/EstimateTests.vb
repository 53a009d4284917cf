''' <summary>
''' The estimate jobs as a user meets them: FrmMain's Estimates menu on the sample file.
''' </summary>
Public Class EstimateTests

    Private Shared Sub AddLines(ByVal d As DocLines, ParamArray lines() As Object)
        ' The arguments alternate code and quantity and are read in pairs, i and i + 1. An odd
        ' count would index past the end.
        For i As Integer = 0 To lines.Length - 1 Step 2
            d.txtCode.Text = lines(i)
            d.NudQty.Value = lines(i + 1)
            d.btnAdd.PerformClick()
        Next
        ' OK closes the lines form after the last line has been added.
        d.btnOK.PerformClick()
    End Sub

    ''' <summary>
    ''' The header answer is set up before the menu click that opens EstHead. The result is whatever
    ''' the save left in SysVar.iEstimateNum.
    ''' </summary>
    Private Shared Function NewEstimate(ByVal f As FrmEst, ByVal cCust As String, ByVal cName As String) As Long
        Ui.Answer(Of EstHead)(Sub(d)
                                  d.txtCust_Id.Text = cCust
                                  d.txtCompany.Text = cName
                                  d.btnSave.PerformClick()
                              End Sub)
        f.mnuNewEstimate.PerformClick()
        Return SysVar.iEstimateNum
    End Function

    Private Shared Function Head(ByVal nEst As Long, ByVal cCol As String) As Double
        ' The Find must succeed. The column is then read from the estimate row it positioned on.
        Assert.True(SysVar.TEstimateTable.Find("ESTNUM:" & nEst, "ESTIMATE_ESTNUM", False, False))
        Return DBFOpen.GetDoubleData(SysVar.TEstimateTable, cCol)
    End Function

    <Fact>
    Public Sub NewEstimateWithLabourAndParts()
        Ui.Run(Sub()
                   Dim m As FrmMain = Ui.StartOn("SAMPLE.VDB5")
                   Dim nEst As Long = 0
                   Ui.Answer(Of FrmEst)(Sub(f)
                                            ' A header without a name and one with an unknown customer are refused.
                                            Ui.Answer(Of EstHead)(Sub(d)
                                                                      ' The first save has no name and is refused. The
                                                                      ' second uses customer NOBODY, who is not on file,
                                                                      ' and is also refused. Cancel then leaves the header
                                                                      ' form.
                                                                      d.btnSave.PerformClick()
                                                                      d.txtCust_Id.Text = "NOBODY"
                                                                      d.txtCompany.Text = "NOBODY"
                                                                      d.btnSave.PerformClick()
                                                                      d.btnCancel.PerformClick()
                                                                  End Sub)
                                            ' One OK is answered for each of the two refused
                                            ' saves.
                                            Ui.AnswerBox("OK")
                                            Ui.AnswerBox("OK")
                                            f.mnuNewEstimate.PerformClick()
                                            nEst = NewEstimate(f, "BAKER", "BAKER FARMS")
                                            ' The form's label shows the number of the estimate
                                            ' just created.
                                            Assert.Equal(CStr(nEst), f.lblEstimate.Text.Trim)
                                            Ui.Answer(Of EstLab)(Sub(d) AddLines(d, "SHOP", 2, "DIAG", 1))
                                            f.mnuEditEstLabour.PerformClick()
                                            Ui.Answer(Of EstPart)(Sub(d) AddLines(d, "BD-200", 1, "AF-20", 2))
                                            f.mnuParts.PerformClick()
                                            f.mnuEstimateExit.PerformClick()
                                        End Sub)
                   m.mnuEstimates.PerformClick()
                   Assert.Equal({"Estimate Header Record", "Estimate Header Record"}, Ui.Seen)
                   ' Labour 2 x 120 + 140, parts 219 + 2 x 49.95; GST 5 %, PST 6 %.
                   Assert.Equal(380.0, Head(nEst, "Labour"), 2)
                   Assert.Equal(318.9, Head(nEst, "Parts"), 2)
                   Assert.Equal(34.95, Head(nEst, "Gst"), 2)
                   Assert.Equal(41.93, Head(nEst, "Pst"), 2)
                   Assert.Equal(775.78, Head(nEst, "Total"), 2)
                   Ui.ExitProgram(m)
               End Sub)
    End Sub

    <Fact>
    Public Sub FindPrintAndInvoiceAnEstimate()
        Ui.Run(Sub()
                   Dim m As FrmMain = Ui.StartOn("SAMPLE.VDB5")
                   Dim nFirst, nEst As Long
                   Ui.Answer(Of FrmEst)(Sub(f)
                                            ' DELTA is created first and BAKER second, which
                                            ' leaves BAKER's estimate on screen for the lines
                                            ' below.
                                            nFirst = NewEstimate(f, "DELTA", "DELTA FREIGHT INC")
                                            nEst = NewEstimate(f, "BAKER", "BAKER FARMS")
                                            Ui.Answer(Of EstLab)(Sub(d) AddLines(d, "BRAKE", 1))
                                            ' Labour is opened here from mnuLabour, while the
                                            ' first test used mnuEditEstLabour. Both are expected
                                            ' to open EstLab.
                                            f.mnuLabour.PerformClick()
                                            Ui.Answer(Of EstPart)(Sub(d) AddLines(d, "BAT-31", 1))
                                            f.mnuParts.PerformClick()
                                            Ui.Answer(Of CustEdit)(Sub(c)
                                                                       c.Controls.Find("ctlCONTACT", True)(0).Text = "ZOE"
                                                                       c.btnSave.PerformClick()
                                                                   End Sub)
                                            f.mnuEditCustomer.PerformClick()
                                            ' The contact saved in the customer form is shown at
                                            ' once on the estimate screen.
                                            Assert.Equal("ZOE", f.lblContact.Text)
                                            Ui.Answer(Of EstSch)(Sub(s)
                                                                     ' The search with index 2 and "ZZZ" finds nothing
                                                                     ' and raises "Search Estimate". "DELTA" is then
                                                                     ' found, and OK loads that estimate.
                                                                     s.CmbBy.SelectedIndex = 2
                                                                     s.txtSch.Text = "ZZZ"
                                                                     Ui.AnswerBox("OK")
                                                                     s.btnFind.PerformClick()
                                                                     s.txtSch.Text = "DELTA"
                                                                     s.btnFind.PerformClick()
                                                                     s.btnOK.PerformClick()
                                                                 End Sub)
                                            f.mnuFind.PerformClick()
                                            Assert.Equal(CStr(nFirst), f.lblEstimate.Text.Trim)
                                            ' The search's order (by name) is now the browsing order: BAKER FARMS comes before DELTA.
                                            f.mnuPrevious.PerformClick()
                                            Assert.Equal(CStr(nEst), f.lblEstimate.Text.Trim)
                                            Ui.Answer(Of PrEst)(Sub(p) p.btnPreview.PerformClick())
                                            Ui.Answer(Of PreviewNew)(Sub(p)
                                                                         Assert.True(p.C1PInv.Document.PageCount > 0)
                                                                         p.Close()
                                                                     End Sub)
                                            Ui.Answer(Of PrEst)(Sub(p) p.BtnExit.PerformClick())
                                            f.mnuPrintEstimate.PerformClick()
                                            ' Yes creates the invoice from the estimate shown, and
                                            ' OK answers the box that reports the transfer
                                            ' complete.
                                            Ui.AnswerBox("Yes")
                                            Ui.AnswerBox("OK")
                                            f.mnuInvoiceEstimate.PerformClick()
                                            ' Invoicing it again asks first; No makes no second invoice.
                                            Ui.AnswerBox("No")
                                            f.mnuInvoiceEstimate.PerformClick()
                                            f.mnuEstimateExit.PerformClick()
                                        End Sub)
                   m.mnuEstimates.PerformClick()
                   ' The last title is the question asked by the second invoicing. Answering No
                   ' there raised no further box.
                   Assert.Equal({"Search Estimate", "Create New Invoice From Estimate Displayed", "Estimate Transfer to Invoice Complete", "Invoice Estimate"}, Ui.Seen)
                   ' Exactly one invoice exists, even though invoicing was clicked twice.
                   Assert.Equal(1L, CLng(EditTable.SqlTable("SELECT COUNT(*) FROM INVOICE").Rows(0)(0)))
                   ' The estimate row keeps the number of its invoice, which is used below to find
                   ' the invoice, its labour and its part.
                   Dim nInv As Long = CLng(Head(nEst, "Invoice"))
                   Assert.True(nInv > 0)
                   Assert.True(SysVar.TInvoiceTable.Find("INVOICE:" & nInv, "INVOICE_INVOICE", False, False))
                   Assert.Equal("BAKER", DBFOpen.GetStrData(SysVar.TInvoiceTable, "Cust_Id").ToString.Trim)
                   ' The invoice total matches the estimate total to 2 decimals.
                   Assert.Equal(Head(nEst, "Total"), DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "Total"), 2)
                   Assert.True(SysVar.TInvLabTable.Find("INVOICE:" & nInv, "INVLAB_INVOICE", False, False))
                   Assert.Equal("BRAKE", DBFOpen.GetStrData(SysVar.TInvLabTable, "LabNo").ToString.Trim)
                   ' The estimate's part goes on the invoice and leaves stock then.
                   Assert.True(SysVar.TInvPartTable.Find("INVOICE:" & nInv, "INVPART_INVOICE", False, False))
                   Assert.Equal("BAT-31", DBFOpen.GetStrData(SysVar.TInvPartTable, "PartNo").ToString.Trim)
                   Assert.True(SysVar.TPartsTable.Find("PARTNO:'BAT-31'", "PARTS_PARTNO", False, False))
                   ' After invoicing, the part's stock quantity is expected to be 5.
                   Assert.Equal(5L, DBFOpen.GetInt64Data(SysVar.TPartsTable, "Qty"))
                   Ui.ExitProgram(m)
               End Sub)
    End Sub

    <Fact>
    Public Sub EstimatesDefaultsSetTheNextNumber()
        Ui.Run(Sub()
                   Dim m As FrmMain = Ui.StartOn("SAMPLE.VDB5")
                   Ui.Answer(Of EstDefault)(Sub(d)
                                                ' The default set here, 700, is expected to become
                                                ' the number of the next estimate created.
                                                d.C1NEstNum.Value = 700
                                                d.btnSave.PerformClick()
                                            End Sub)
                   m.mnuSystemEstimatesDefault.PerformClick()
                   Ui.Answer(Of FrmEst)(Sub(f)
                                            NewEstimate(f, "BAKER", "BAKER FARMS")
                                            f.mnuEstimateExit.PerformClick()
                                        End Sub)
                   m.mnuEstimates.PerformClick()
                   ' The new BAKER estimate got number 700, the value saved in the defaults.
                   Assert.Equal(700L, SysVar.iEstimateNum)
                   Ui.ExitProgram(m)
               End Sub)
    End Sub
End Class
