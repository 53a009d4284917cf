''' <summary>
''' The main menu's Print Invoice: the quick search finds an invoice made through the invoice
''' screen and hands it to the invoice print screen, whose Print prints it.
''' </summary>
Public Class InvoicePrintTests

    ''' <summary>
    ''' Presses print, which prints to the machine's default printer, a CUPS-PDF queue (README), and returns the
    ''' words of the new PDF file holding cWord with their boxes in points, as pdftotext -bbox reads them; a
    ''' page is an entry "" at its size.
    ''' </summary>
    Friend Shared Function Printed(ByVal print As Action, ByVal cWord As String) As List(Of KeyValuePair(Of String, Drawing.RectangleF))
        ' CUPS-PDF writes into a folder named after the user, built here from
        ' Environment.UserName.
        Dim cDir As String = "/var/spool/cups-pdf/" & Environment.UserName
        ' The files already there are noted, so only PDFs created by this print are read. A
        ' missing folder counts as empty.
        Dim aOld() As String = If(IO.Directory.Exists(cDir), IO.Directory.GetFiles(cDir), {})
        print()
        ' The folder is polled up to 60 times, 500 ms apart, which is about 30 seconds before the
        ' test fails.
        For nTry As Integer = 1 To 60
            For Each cFile As String In If(IO.Directory.Exists(cDir), IO.Directory.GetFiles(cDir), {}).Except(aOld)
                ' pdftotext writes its -bbox output to standard output ("-"), which is redirected
                ' and read whole before WaitForExit, so a full pipe cannot stall the process.
                Dim p As Process = Process.Start(New ProcessStartInfo("pdftotext", "-bbox """ & cFile & """ -") With {.UseShellExecute = False, .RedirectStandardOutput = True})
                Dim aWords As New List(Of KeyValuePair(Of String, Drawing.RectangleF))
                ' One pattern matches both the page element and each word element. A page fills
                ' groups 1–2 with width and height; a word fills xMin, yMin, xMax, yMax and its
                ' text in group 5.
                For Each mt As Text.RegularExpressions.Match In Text.RegularExpressions.Regex.Matches(p.StandardOutput.ReadToEnd(), "<(?:page width|word xMin)=""([\d.]+)"" (?:height|yMin)=""([\d.]+)""(?: xMax=""([\d.]+)"" yMax=""([\d.]+)"">([^<]*))?")
                    ' Val reads the numbers with a dot decimal whatever the culture, and an
                    ' unmatched group gives 0.
                    Dim n() As Single = Enumerable.Range(1, 4).Select(Function(i) CSng(Val(mt.Groups(i).Value))).ToArray()
                    ' A page has no group 3, so it becomes an entry with key "" and rectangle (0,
                    ' 0, width, height). A Letter page, for example, gives 0, 0, 612, 792.
                    aWords.Add(New KeyValuePair(Of String, Drawing.RectangleF)(mt.Groups(5).Value, If(mt.Groups(3).Success, Drawing.RectangleF.FromLTRB(n(0), n(1), n(2), n(3)), New Drawing.RectangleF(0, 0, n(0), n(1)))))
                Next
                p.WaitForExit()
                ' A file counts only if cWord appears as one whole word. Otherwise polling goes
                ' on, so a file still being written or from another print is skipped.
                If aWords.Any(Function(w) w.Key = cWord) Then Return aWords
            Next
            Threading.Thread.Sleep(500)
        Next
        Assert.Fail("No PDF printed holds " & cWord)
        Return Nothing
    End Function

    ''' <summary>
    ''' Print on the invoice print screen prints the invoice as its preview shows it: on a Letter
    ''' page, inside it, the shop, the customer, the labour line and the totals, each label and amount whole.
    ''' </summary>
    <Fact>
    Public Sub APrintedInvoiceCarriesTheTextOfItsPreview()
        ' aWords is declared outside Ui.Run so the assertions can run after the program has
        ' exited.
        Dim aWords As List(Of KeyValuePair(Of String, Drawing.RectangleF)) = Nothing
        Ui.Run(Sub()
                   Dim m As FrmMain = Ui.StartOn("SAMPLE.VDB5")
                   InvoiceTests.OnNewInvoice(m, "ACME", Sub(f)
                                                            InvoiceTests.LabourAndClose(f)
                                                            InvoiceTests.AnswerPast(Of PrInvoice)(Sub(p)
                                                                                                      ' "HAULING", from the customer's name, marks the PDF
                                                                                                      ' of this print.
                                                                                                      aWords = Printed(Sub() p.btnPrint.PerformClick(), "HAULING")
                                                                                                      p.BtnExit.PerformClick()
                                                                                                  End Sub)
                                                            f.mnuInvPrintInvoice.PerformClick()
                                                        End Sub)
                   Ui.ExitProgram(m)
               End Sub)
        ' The first entry is the page, since pdftotext lists a page before its words.
        Dim page As Drawing.RectangleF = aWords(0).Value
        ' 612 × 792 points is 8.5 × 11 inches at 72 points per inch.
        Assert.Equal(New Drawing.SizeF(612, 792), page.Size)
        ' The words are joined with spaces so phrases spanning several words, such as "Invoice
        ' Total:", can be found.
        Dim cText As String = String.Join(" ", aWords.Select(Function(w) w.Key))
        For Each cWord As String In {"SAMPLE TRUCK REPAIR", "ACME HAULING LTD", "SHOP LABOUR PER HOUR", "Total Labour:", "Invoice Total:", "$133.20"}
            Assert.Contains(cWord, cText)
        Next
        ' Every word box must lie within the page. The page entry passes too, since a rectangle
        ' contains itself.
        Assert.All(aWords, Sub(w) Assert.True(page.Contains(w.Value), w.Key))
    End Sub

    ''' <summary>The invoice print screen previews an invoice with every copy box cleared: no copy, no fault.</summary>
    <Fact>
    Public Sub AnInvoiceWithNoCopyCheckedIsPreviewed()
        Dim cShown As String = Nothing
        Ui.Run(Sub()
                   Dim m As FrmMain = Ui.StartOn("SAMPLE.VDB5")
                   InvoiceTests.OnNewInvoice(m, "ACME", Sub(f)
                                                            InvoiceTests.AnswerPast(Of PrInvoice)(Sub(p)
                                                                                                      ' All three copy boxes are cleared before the
                                                                                                      ' preview, so the preview must still open and close
                                                                                                      ' with no copy chosen.
                                                                                                      p.ChkCustomer.Checked = False
                                                                                                      p.ChkOffice.Checked = False
                                                                                                      p.ChkAccounting.Checked = False
                                                                                                      Ui.Answer(Of PreviewNew)(Sub(v)
                                                                                                                                   cShown = v.Text
                                                                                                                                   v.btnExit.PerformClick()
                                                                                                                               End Sub)
                                                                                                      p.btnPreview.PerformClick()
                                                                                                      p.BtnExit.PerformClick()
                                                                                                  End Sub)
                                                            f.mnuInvPrintInvoice.PerformClick()
                                                        End Sub)
                   Ui.ExitProgram(m)
               End Sub)
        ' The preview window's title is the only evidence checked that it opened.
        Assert.Equal("Print Invoice", cShown)
    End Sub

    ''' <summary>
    ''' Address on Envelope prints the Size 10 envelope as its layout places it: the shop's name top
    ''' left at 1500 twips in, the customer's name, contact and city at 6000 twips in, 3000 down, inside the page.
    ''' The B5 box prints on the 10.5 x 7.5 inch page it names, its fields at 1800 and 6500 in, 5000 down.
    ''' </summary>
    <Fact>
    Public Sub APrintedEnvelopeCarriesBothAddresses()
        Dim aWords As List(Of KeyValuePair(Of String, Drawing.RectangleF)) = Nothing, bWords As List(Of KeyValuePair(Of String, Drawing.RectangleF)) = Nothing
        Ui.Run(Sub()
                   Dim m As FrmMain = Ui.StartOn("SAMPLE.VDB5")
                   InvoiceTests.OnNewInvoice(m, "BAKER", Sub(f)
                                                             Ui.Answer(Of FrmEnv)(Sub(v)
                                                                                      ' Any dialog other than the envelope screen that the
                                                                                      ' print raises is answered OK. It is queued again
                                                                                      ' before the second print.
                                                                                      Ui.Answer(Function(d) d IsNot v, Sub(d) Ui.Press(d, "OK"))
                                                                                      aWords = Printed(Sub() v.btnPrint.PerformClick(), "SHELBYVILLE,")
                                                                                      ' B5 is checked between the two prints, so bWords
                                                                                      ' holds the B5 layout.
                                                                                      v.ChkB5.Checked = True
                                                                                      Ui.Answer(Function(d) d IsNot v, Sub(d) Ui.Press(d, "OK"))
                                                                                      bWords = Printed(Sub() v.btnPrint.PerformClick(), "SHELBYVILLE,")
                                                                                      v.btnExit.PerformClick()
                                                                                  End Sub)
                                                             f.mnuInvPrintAddressOnEnvelope.PerformClick()
                                                         End Sub)
                   Ui.ExitProgram(m)
               End Sub)
        ' The twips in the summary become points by dividing by 20. The Size 10 envelope gives
        ' 1500 → 75, 6000 → 300 and 3000 → 150. B5 gives 1800 → 90, 6500 → 325 and 5000 → 250, and
        ' its 10.5 × 7.5 inch page is 756 × 540 points.
        For Each e In {Tuple.Create(aWords, New Drawing.Size(684, 296), 75, 300, 150), Tuple.Create(bWords, New Drawing.Size(756, 540), 90, 325, 250)}
            Dim page As Drawing.RectangleF = e.Item1(0).Value
            ' The page size is rounded to whole points before comparing.
            Assert.Equal(e.Item2, Drawing.Size.Round(page.Size))
            Assert.All(e.Item1, Sub(w) Assert.True(page.Contains(w.Value), w.Key))
            For Each t In {Tuple.Create("SAMPLE", e.Item3), Tuple.Create("BAKER", e.Item4), Tuple.Create("Attn:", e.Item4), Tuple.Create("SHELBYVILLE,", e.Item4)}
                ' Each label's left edge may be within 3 points of its place. The first BAKER,
                ' "Attn:" and city words all share the customer's column.
                Assert.InRange(e.Item1.First(Function(w) w.Key = t.Item1).Value.Left, t.Item2 - 3, t.Item2 + 3)
            Next
            ' BAKER's top must lie from the expected depth to 10 points below it, for example 150
            ' to 160 on the Size 10 envelope.
            Assert.InRange(e.Item1.First(Function(w) w.Key = "BAKER").Value.Top, e.Item5, e.Item5 + 10)
        Next
    End Sub

    <Fact>
    Public Sub PrintInvoiceFindsTheInvoiceAndPreviewsIt()
        Ui.Run(Sub()
                   Dim m As FrmMain = Ui.StartOn("SAMPLE.VDB5")
                   Dim nInv As Long, nFound As Long, cShown As String = ""
                   ' The answers for the new invoice are queued before mnuInvoicing: a Yes to the
                   ' first box, the header, and then the invoice screen, which notes its number
                   ' and exits.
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
                                             ' nInv + 1 is a number not yet on file, so the first
                                             ' search is refused and its box is answered OK; the
                                             ' second search uses nInv.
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
                                               ' After the preview, the invoice number in the
                                               ' invoice table's current record must be the one
                                               ' searched for.
                                               nFound = DBFOpen.GetInt64Data(SysVar.TInvoiceTable, "Invoice")
                                               p.BtnExit.PerformClick()
                                           End Sub)
                   Ui.Answer(Of PreviewNew)(Sub(v)
                                                cShown = v.Text
                                                v.btnExit.PerformClick()
                                            End Sub)
                   m.mnuPrintInvoice.PerformClick()
                   ' Only the invoice screen and the search screen are expected in the record
                   ' Ui.Seen keeps, in that order.
                   Assert.Equal({"Invoice", "Search Invoice"}, Ui.Seen)
                   Assert.Equal(nInv, nFound)
                   Assert.Equal("Print Invoice", cShown)
                   Ui.ExitProgram(m)
               End Sub)
    End Sub
End Class
