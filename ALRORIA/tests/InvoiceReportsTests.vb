Imports C1.C1Preview

''' <summary>
''' The invoice, receivables, tax and hours reports (Reports menu), each previewed from its menu item
''' on the sample data with invoices, and a bad debt made through the invoice screen; the payment
''' reports after a payment; the refusals of the report forms of the Reports menu.
''' </summary>
Public Class InvoiceReportsTests

    ''' <summary>Text of the report body: the cells of its tables and its text blocks.</summary>
    Friend Shared Function DocText(ByVal o As Object) As String
        ' Walks the report tree recursively. A document gives the text of its body children and
        ' then of each separately rendered block. A table gives each cell's text and a space, then
        ' the text of any render object nested in that cell. A text block gives its text on its
        ' own line. Any other object, including Nothing, adds nothing. The result is all of this
        ' joined in document order.
        Dim sb As New Text.StringBuilder
        If TypeOf o Is C1PrintDocument Then
            ' o is declared Object, so o.Body is late bound. The children are read from the
            ' collection's non-public Items field by reflection and passed one by one back into
            ' DocText.
            Dim items = o.Body.Children.GetType().GetField("Items", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(o.Body.Children)
            For Each c In items
                sb.Append(DocText(c))
            Next
            ' Blocks rendered one by one (StartDoc/RenderBlock), with their page headers.
            For Each b In o.GetType().GetField("_blocks", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(o)
                ' Each entry of the non-public _blocks field is a pair: Item1 is the block and
                ' Item2 holds its PageHeader. The header text is written before the block text, so
                ' each block contributes its own copy of the header to the result.
                sb.Append(DocText(b.Item2.PageHeader)).Append(DocText(b.Item1))
            Next
        ElseIf TypeOf o Is RenderTable Then
            ' The TypeOf test above guarantees o is a RenderTable here, so this late-bound
            ' assignment from Object cannot fail.
            Dim t As RenderTable = o
            ' Rows are read top to bottom and cells left to right, one output line per row, with a
            ' space after every cell. For example, a row with cells "ACME" and "$10.00" becomes
            ' "ACME $10.00 " and a line break. That is why the expected patterns in the hours test
            ' end in a space.
            For r As Integer = 0 To t.Rows.Count - 1
                For c As Integer = 0 To t.Cols.Count - 1
                    sb.Append(t.Cells(r, c).Text).Append(" ")
                    ' A cell can also hold a nested render object. Its text is appended right
                    ' after the cell's own text, with no separator, before the next cell.
                    If t.Cells(r, c).RenderObject IsNot Nothing Then sb.Append(DocText(t.Cells(r, c).RenderObject))
                Next
                sb.AppendLine()
            Next
        ElseIf TypeOf o Is RenderText Then
            ' Each text block ends with a line break, so consecutive blocks never run together.
            sb.AppendLine(CType(o, RenderText).Text)
        End If
        ' An object of any other type gives an empty string, so unknown render objects simply drop
        ' out of the text.
        Return sb.ToString
    End Function

    ''' <summary>
    ''' Searches the whole control tree of f, nested containers included, and clicks the first
    ''' control with that name. It throws if no control has the name, or if the first match is not a
    ''' Button.
    ''' </summary>
    Private Shared Sub Click(ByVal f As Control, ByVal cName As String)
        CType(f.Controls.Find(cName, True)(0), Button).PerformClick()
    End Sub

    ''' <summary>
    ''' Makes invoices on the invoice screen (one a line: customer code, name, labour code, what follows): header
    ''' and 2 hours of labour each; then for each letter: H a technician's hours, C closed, B marked a bad debt.
    ''' </summary>
    Private Shared Sub MakeInvoices(ByVal m As FrmMain, ByVal ParamArray aInv()() As String)
        ' The "No" answer is set up before anything is clicked, so it is already in place for the
        ' first message box the invoicing steps raise.
        Ui.AnswerBox("No")
        ' All the work on the invoice screen sits inside this handler. The handler is set up
        ' before mnuInvoicing is clicked at the very end of the method, and that click is what
        ' opens the screen, so these two steps cannot be swapped.
        Ui.Answer(Of FrmInv)(Sub(f)
                                 For Each a() As String In aInv
                                     ' Each row must have four entries: customer code, company
                                     ' name, labour code and an action string. An empty customer
                                     ' code, as in the WALK IN JOE row, leaves the code box blank
                                     ' while the company name is still filled in.
                                     Dim cCust As String = a(0), cCompany As String = a(1), cLab As String = a(2)
                                     ' The header handler is prepared before New is clicked, so it
                                     ' is ready when the header form appears for each invoice.
                                     Ui.Answer(Of InvHead)(Sub(h)
                                                               h.txtCust_Id.Text = cCust
                                                               h.txtCompany.Text = cCompany
                                                               h.btnSave.PerformClick()
                                                           End Sub)
                                     f.mnuInvNew.PerformClick()
                                     Ui.Answer(Of InvLab)(Sub(l)
                                                              l.txtCode.Text = cLab
                                                              ' Every invoice gets exactly 2 units of its labour
                                                              ' code. The labour form is exited right after Add,
                                                              ' before the next step.
                                                              l.C1NQty.Value = 2
                                                              l.btnAdd.PerformClick()
                                                              l.btnExit.PerformClick()
                                                          End Sub)
                                     f.mnuInvLabour.PerformClick()
                                     ' The letters run in the order written, so "HC" adds hours
                                     ' before closing, and "CB" closes before marking a bad debt.
                                     ' Any letter other than H, C or B is ignored, and an empty
                                     ' string does nothing.
                                     For Each cDo As Char In a(3)
                                         Select Case cDo
                                             Case "H"c
                                                 ' The handlers are nested. The edit-table handler is
                                                 ' set up before the hours form's Add is clicked. It
                                                 ' fills technician MECH1, a checked date and a total
                                                 ' of 76.00, then saves. After that the hours form is
                                                 ' exited.
                                                 Ui.Answer(Of DocHours)(Sub(d)
                                                                            Ui.Answer(Of EditTable)(Sub(ed)
                                                                                                        ed.Controls.Find("ctlEMPID", True)(0).Text = "MECH1"
                                                                                                        ' Checking the picker marks its date as set.
                                                                                                        CType(ed.Controls.Find("ctlHOURDATE", True)(0), DateTimePicker).Checked = True
                                                                                                        ed.Controls.Find("ctlTOTAL", True)(0).Text = "76.00"
                                                                                                        ed.btnSave.PerformClick()
                                                                                                    End Sub)
                                                                            d.btnAdd.PerformClick()
                                                                            d.BtnExit.PerformClick()
                                                                        End Sub)
                                                 f.mnuInvHours.PerformClick()
                                             Case "C"c
                                                 ' Closing has its Yes answer prepared first. A bad
                                                 ' debt is saved with whatever the BadDebt form shows
                                                 ' by default.
                                                 Ui.AnswerBox("Yes")
                                                 f.mnuInvStatusCloseDisplayedInvoice.PerformClick()
                                             Case "B"c
                                                 Ui.Answer(Of BadDebt)(Sub(b) b.btnSave.PerformClick())
                                                 f.mnuInvStatusMarkRemoveInvoiseDisplayedAsBadDebt.PerformClick()
                                         End Select
                                     Next
                                 Next
                                 ' Exit is pressed only after all rows are done, so every invoice
                                 ' is made within a single opening of the invoice screen.
                                 f.mnuInvExit.PerformClick()
                             End Sub)
        m.mnuInvoicing.PerformClick()
    End Sub

    ''' <summary>
    ''' Previews the report of a Reports menu item, pressing cBoxes (captions, comma separated) on the message
    ''' boxes its form asks before the preview ("-": the form previews as it opens); returns the body text
    ''' and the document's pages, and hands the document to see.
    ''' </summary>
    Private Shared Function Preview(ByVal m As FrmMain, ByVal cMenu As String, ByRef nPages As Integer, ByVal cBoxes As String, Optional ByVal see As Action(Of C1PrintDocument) = Nothing) As String
        ' These locals are filled inside the preview handler and copied to nPages after the menu
        ' click. A ByRef parameter cannot be used inside a lambda, so the page count has to go
        ' through nP.
        Dim cText As String = Nothing
        Dim nP As Integer = 0
        ' look only prepares the preview handler. When the preview opens, the handler reads the
        ' page count and body text, hands the document to see if one was given, then closes the
        ' preview. All reading therefore happens while the preview form is still open.
        Dim look As Action = Sub() Ui.Answer(Of PreviewNew)(Sub(p)
                                                                nP = p.C1PInv.Document.PageCount
                                                                cText = DocText(p.C1PInv.Document)
                                                                If see IsNot Nothing Then see(p.C1PInv.Document)
                                                                p.btnExit.PerformClick()
                                                            End Sub)
        ' With "-", the report form previews by itself as it opens, so only the preview handler is
        ' needed. Otherwise a handler for the first form with a btnPreview button prepares the box
        ' answers and the preview handler, then presses Preview and Exit.
        If cBoxes = "-" Then
            look()
        Else
            Ui.Answer(Function(f) f.Controls.Find("btnPreview", True).Length > 0,
                      Sub(f)
                          ' Captions are split on commas and empty pieces are dropped. So ""
                          ' prepares no answers, "Yes" prepares one, and "Yes,No" would prepare
                          ' Yes and then No, in that order.
                          For Each cBox As String In cBoxes.Split({","c}, StringSplitOptions.RemoveEmptyEntries)
                              Ui.AnswerBox(cBox)
                          Next
                          ' look must come before the Preview click, because that click is what
                          ' opens the preview form.
                          look()
                          Click(f, "btnPreview")
                          Click(f, "btnExit")
                      End Sub)
        End If
        ' The menu item is looked up by its property name, public or not, so the test data can
        ' name it as a string. A misspelt name makes GetProperty return Nothing, and the GetValue
        ' call then fails with a null reference.
        CType(m.GetType().GetProperty(cMenu, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance).GetValue(m), ToolStripItem).PerformClick()
        ' If no preview ever opened, nP stays 0 and cText stays Nothing, so the page check in
        ' ReportPreviewsTheInvoices fails.
        nPages = nP
        Return cText
    End Function

    ''' <summary>
    ''' Each row gives a menu item, a text the report body must contain, and the box answers.
    ''' Statements answers one box with Yes; the outstanding-by-customer form previews as it opens.
    ''' The expected text "" matches any string, so the sublet jobs row only checks that a preview
    ''' with at least one page appeared.
    ''' </summary>
    <Theory>
    <InlineData("mnuReportsStatements", "ACME", "Yes")>
    <InlineData("mnuReportsInvListClosed", "ACME", "")>
    <InlineData("mnuReportsInvListClosedInvNum", "$266.40", "")>
    <InlineData("mnuReportsInvoiceListOpen", "BAKER", "")>
    <InlineData("mnuReportsInvoiceListDueDate", "ACME", "")>
    <InlineData("mnuReportsInvoiceListByCustomerUnit", "ACME", "")>
    <InlineData("mnuReportsInvoiceListByGLCode", "ACME", "")>
    <InlineData("mnuReportsAgedAr", "ACME", "")>
    <InlineData("mnuReportsOutStandingbyCust", "ACME", "-")>
    <InlineData("mnuReportsSalesSummary", "$577.20", "")>
    <InlineData("mnuReportsOutInvoicebyCust", "ACME", "")>
    <InlineData("mnuReportsCashCustomerSalesOutstanding", "WALK IN JOE", "")>
    <InlineData("mnuReportsBadDebtListbyCust", "WALK IN JOE", "")>
    <InlineData("mnuReportsHoursList", "TAYLOR", "")>
    <InlineData("mnuReportsHoursCost", "$76.00", "")>
    <InlineData("mnuReportsSubLetJobs", "", "")>
    <InlineData("mnuReportsInvoiceCostProfit", "ACME", "")>
    <InlineData("mnuReportsSalesSummaryTaxes", "$421.75", "")>
    <InlineData("mnuReportsInvLabCode", "SHOP LABOUR PER HOUR", "")>
    Public Sub ReportPreviewsTheInvoices(ByVal cMenu As String, ByVal cExpect As String, ByVal cBoxes As String)
        Dim cText As String = Nothing, nPages As Integer
        Ui.Run(Sub()
                   Dim m As FrmMain = Ui.StartOn("SAMPLE.VDB5")
                   ' Three invoices are made. ACME gets hours and is closed. BAKER is left open
                   ' with no actions. A walk-in sale with no customer code is closed and then
                   ' marked a bad debt. Together they give the reports open, closed, hours and
                   ' bad-debt invoices to list.
                   MakeInvoices(m, {"ACME", "ACME HAULING LTD", "SHOP", "HC"}, {"BAKER", "BAKER FARMS", "DIAG", ""},
                                {"", "WALK IN JOE", "OIL", "CB"})
                   cText = Preview(m, cMenu, nPages, cBoxes)
                   Ui.ExitProgram(m)
               End Sub)
        ' A report with no preview leaves nPages at 0, so this also proves that the preview
        ' opened.
        Assert.True(nPages >= 1)
        Assert.Contains(cExpect, cText)
    End Sub

    ''' <summary>The sales summary with taxes writes off only the unpaid share of a bad debt: with 40% paid, 60% of its labour.</summary>
    <Fact>
    Public Sub TheTaxSummaryWritesOffTheUnpaidShareOfABadDebt()
        ' The paid amount is set to 40 percent of the total directly in the database, after the
        ' invoice is made. The labour is then read from the first row of INVOICE. The statements
        ' test shows the sample holds no invoices, so that row is the walk-in invoice just made.
        Dim cText As String = Nothing, nLabour As Double
        Ui.Run(Sub()
                   Dim m As FrmMain = Ui.StartOn("SAMPLE.VDB5")
                   MakeInvoices(m, {"", "WALK IN JOE", "OIL", "CB"})
                   SystemTests.Exec("UPDATE INVOICE SET AMT_PAID = TOTAL * 0.4")
                   nLabour = CDbl(EditTable.SqlTable("SELECT LABOUR FROM INVOICE").Rows(0)(0))
                   cText = Preview(m, "mnuReportsSalesSummaryTaxes", 0, "")
                   Ui.ExitProgram(m)
               End Sub)
        ' The format wraps the number in literal parentheses and a dollar sign. For example, a
        ' labour of 100.00 must appear as "($60.00)", the 60 percent left unpaid.
        Assert.Contains(Format(nLabour * 0.6, "($###,###,##0.00)"), cText)
    End Sub

    ''' <summary>
    ''' The over 60 days aging list takes an invoice from its 61st day on: one exactly 60 days old, which the
    ''' full list shows in the 45 - 60 column, is left out.
    ''' </summary>
    <Fact>
    Public Sub AgingOver60LeavesOutAnInvoice60DaysOld()
        ' One aging form is previewed twice: with the as-of date 60 days ahead, then 61 days
        ' ahead. The invoice made today is therefore exactly 60 and then 61 days old, and the two
        ' texts land in aText in that order.
        Dim aText As New List(Of String)
        Ui.Run(Sub()
                   Dim m As FrmMain = Ui.StartOn("SAMPLE.VDB5")
                   MakeInvoices(m, {"ACME", "ACME HAULING LTD", "SHOP", "C"})
                   Ui.Answer(Of AgedAr)(Sub(f)
                                            f.ChkOver45.Checked = True
                                            For Each nDays As Integer In {60, 61}
                                                f.C1DToDate.Value = Today.AddDays(nDays)
                                                ' A fresh preview handler is prepared for each
                                                ' Preview click, because each click opens its own
                                                ' preview form.
                                                Ui.Answer(Of PreviewNew)(Sub(p)
                                                                             aText.Add(DocText(p.C1PInv.Document))
                                                                             p.btnExit.PerformClick()
                                                                         End Sub)
                                                f.btnPreview.PerformClick()
                                            Next
                                            f.btnExit.PerformClick()
                                        End Sub)
                   m.mnuReportsAgedAr.PerformClick()
                   Ui.ExitProgram(m)
               End Sub)
        ' At 60 days the invoice must be absent from the list, and at 61 days present.
        Assert.DoesNotContain("ACME HAULING LTD", aText(0))
        Assert.Contains("ACME HAULING LTD", aText(1))
    End Sub

    ''' <summary>
    ''' The list reports whose columns are set wider in all than the page leaves them are previewed with their
    ''' tables narrowed to the page: nothing is drawn past the right margin.
    ''' </summary>
    <Theory>
    <InlineData("mnuReportsInvoiceListByCustomerUnit")>
    <InlineData("mnuReportsInvoicePaidListByCustomer")>
    <InlineData("mnuReportsOutInvoicebyCust")>
    <InlineData("mnuReportsTableCustomer")>
    <InlineData("mnuPayablesReportsPaidList")>
    Public Sub ReportTablesStayInsideThePage(ByVal cMenu As String)
        ' nMargin is the pixel column where the right margin starts. nRight is the rightmost
        ' column holding any dark pixel on the first page.
        Dim nRight, nMargin As Integer
        Ui.Run(Sub()
                   Dim m As FrmMain = Ui.StartOn("SAMPLE.VDB5")
                   MakeInvoices(m, {"ACME", "ACME HAULING LTD", "SHOP", "C"})
                   Preview(m, cMenu, 0, "", Sub(doc)
                                                Using bmp As Drawing.Bitmap = doc.RenderPage(0, 72)
                                                    ' Rendering at 72 dots per inch makes one pixel one
                                                    ' point, so the margin in inches times 72 is its
                                                    ' width in pixels. For example, a 612-pixel-wide
                                                    ' page with a 0.5 inch margin gives 612 - 36 = 576.
                                                    nMargin = CInt(bmp.Width - doc.PageLayout.PageSettings.RightMargin.Inches * 72)
                                                    nRight = bmp.Width - 1
                                                    ' Steps left from the last column while every pixel
                                                    ' in the column is light (brightness above 0.5), and
                                                    ' stops at the first column with anything dark. A
                                                    ' page with nothing dark on it would push nRight
                                                    ' below zero, and GetPixel would then throw.
                                                    While Enumerable.Range(0, bmp.Height).All(Function(y) bmp.GetPixel(nRight, y).GetBrightness() > 0.5)
                                                        nRight -= 1
                                                    End While
                                                End Using
                                            End Sub)
                   Ui.ExitProgram(m)
               End Sub)
        ' The drawn edge must lie between half an inch (36 pixels) inside the margin and one pixel
        ' past it. With nMargin at 576, nRight must be between 540 and 577.
        Assert.InRange(nRight, nMargin - 36, nMargin + 1)
    End Sub

    ''' <summary>
    ''' A landscape report of several pages prints every page landscape and whole: the outstanding
    ''' list by customer, a page for each of three customers and one of totals, each with its BALANCE heading and
    ''' its page number.
    ''' </summary>
    <Fact>
    Public Sub ALandscapeReportPrintsEveryPageLandscape()
        ' Three closed invoices for three customers, printed from the outstanding-by-customer
        ' form. The assertions expect four entries with an empty key, four BALANCE words, and the
        ' page numbers 1 to 4, each found right after a "Page:" word.
        Dim aWords As List(Of KeyValuePair(Of String, Drawing.RectangleF)) = Nothing
        Ui.Run(Sub()
                   Dim m As FrmMain = Ui.StartOn("SAMPLE.VDB5")
                   MakeInvoices(m, {"ACME", "ACME HAULING LTD", "SHOP", "C"}, {"BAKER", "BAKER FARMS", "SHOP", "C"}, {"DELTA", "DELTA FREIGHT INC", "SHOP", "C"})
                   Ui.Answer(Of PrCustSales)(Sub(f)
                                                 aWords = InvoicePrintTests.Printed(Sub() f.btnPrint.PerformClick(), "BALANCE")
                                                 f.btnExit.PerformClick()
                                             End Sub)
                   m.mnuReportsOutInvoicebyCust.PerformClick()
                   Ui.ExitProgram(m)
               End Sub)
        Assert.Equal(4, aWords.Where(Function(w) w.Key = "").Count())
        Assert.Equal(4, aWords.Where(Function(w) w.Key = "BALANCE").Count())
        ' The indexed Where keeps each word whose previous word is "Page:". The condition i > 0
        ' stops the first entry from reading index -1.
        Assert.Equal({"1", "2", "3", "4"}, aWords.Where(Function(w, i) i > 0 AndAlso aWords(i - 1).Key = "Page:").Select(Function(w) w.Key))
    End Sub

    ''' <summary>Leaves a field as the user does: its Leave and Validating handlers run; False when refused.</summary>
    Private Shared Function Leave(ByVal c As Control) As Boolean
        ' Calls the protected OnLeave and then OnValidating by reflection, the order in which a
        ' focus change raises them. The control's Leave and Validating handlers run without it
        ' ever having focus. Any Validating handler that sets Cancel makes the result False.
        Dim ce As New System.ComponentModel.CancelEventArgs
        GetType(Control).GetMethod("OnLeave", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(c, {EventArgs.Empty})
        GetType(Control).GetMethod("OnValidating", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(c, {ce})
        Return Not ce.Cancel
    End Function

    ''' <summary>
    ''' The paid invoice, receipts and deposit reports: an invoice closed on the invoice screen is paid on the
    ''' payment screen with more than it owes, the rest saved to the customer's deposit file.
    ''' </summary>
    <Theory>
    <InlineData("mnuReportsInvoicePaidListByCustomer", "ACME HAULING LTD  ACME")>
    <InlineData("mnuReportsRecieptsList", "-$266.40")>
    <InlineData("mnuReportsReceiptsSummary", "CHQ-300")>
    <InlineData("mnuReportsDeposits", "$33.60")>
    Public Sub ReportPreviewsThePayment(ByVal cMenu As String, ByVal cExpect As String)
        ' One closed ACME invoice is paid with 300.00 on cheque CHQ-300. The expected texts follow
        ' from this: the receipts list shows -$266.40, and the deposit is the rest, 300.00 -
        ' 266.40 = 33.60.
        Dim cText As String = Nothing, nPages As Integer
        Ui.Run(Sub()
                   Dim m As FrmMain = Ui.StartOn("SAMPLE.VDB5")
                   MakeInvoices(m, {"ACME", "ACME HAULING LTD", "SHOP", "C"})
                   Ui.Answer(Of PayInv)(Sub(f)
                                            f.txtSchCustCode.Text = "ACME"
                                            ' The customer code must be accepted when its box is
                                            ' left, before the amount is distributed. The Assert
                                            ' fails right here if the code is refused.
                                            Assert.True(Leave(f.txtSchCustCode))
                                            f.txtCheqNo.Text = "CHQ-300"
                                            f.C1NAmount.Value = 300.0
                                            f.btnDistribute.PerformClick()
                                            f.btnPayAll.PerformClick()
                                            ' Three answers, Yes, Yes and No, are prepared before
                                            ' Post is clicked, in the order its message boxes are
                                            ' expected.
                                            Ui.AnswerBox("Yes")
                                            Ui.AnswerBox("Yes")
                                            Ui.AnswerBox("No")
                                            f.btnPost.PerformClick()
                                            f.BtnExit.PerformClick()
                                        End Sub)
                   m.mnuReceiptsApplyPayments.PerformClick()
                   cText = Preview(m, cMenu, nPages, "")
                   Ui.ExitProgram(m)
               End Sub)
        Assert.True(nPages >= 1)
        Assert.Contains(cExpect, cText)
    End Sub

    ''' <summary>
    ''' Opens the report form of each menu item in turn; act sets its boxes and returns the control whose
    ''' Validating runs (Nothing: its Preview is pressed). Returns "menu: text" of the message box each form
    ''' answers with, or "menu: PREVIEW" where it previews instead. Forms for which act returns the form
    ''' itself are left out.
    ''' </summary>
    Private Shared Function Refusals(ByVal aMenu() As String, ByVal act As Func(Of Form, String, Control)) As List(Of String)
        ' aSeen collects one entry per form that is not skipped, in menu order. Its count is what
        ' the refusal tests compare against their menu lists.
        Dim aSeen As New List(Of String)
        Ui.Run(Sub()
                   Dim m As FrmMain = Ui.StartOn("SAMPLE.VDB5")
                   For Each cItem As String In aMenu
                       ' An item may carry a control name after a space. Only the first word is
                       ' the menu property. The whole item is passed to act and written into the
                       ' result.
                       Dim cMenu As String = cItem.Split(" "c)(0)
                       ' The handler matches any form other than the main one that has a
                       ' btnPreview button, so it works for every report form in the list.
                       Ui.Answer(Function(f) f.Name <> "FrmMain" AndAlso f.Controls.Find("btnPreview", True).Length > 0,
                                 Sub(f)
                                     Dim c As Control = act(f, cItem)
                                     ' When act returns the form itself, the form is skipped.
                                     ' Nothing is recorded and it is only exited; this is how the
                                     ' as-of-only forms drop out of the date test.
                                     If c IsNot f Then
                                         ' The handler waits for whichever opens first, a message
                                         ' box or a preview. The message text is read from the
                                         ' box's non-public msgbox_text field. The box is then
                                         ' closed with OK if it has that button, otherwise with
                                         ' No.
                                         Ui.Answer(Function(b) b.GetType().Name = "MessageBoxForm" OrElse TypeOf b Is PreviewNew,
                                                   Sub(b)
                                                       If TypeOf b Is PreviewNew Then
                                                           aSeen.Add(cItem & ": PREVIEW")
                                                           CType(b, PreviewNew).btnExit.PerformClick()
                                                       Else
                                                           aSeen.Add(cItem & ": " & CStr(b.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(b)))
                                                           Ui.Press(b, If(b.Controls.OfType(Of Button).Any(Function(x) x.Text = "OK"), "OK", "No"))
                                                       End If
                                                   End Sub)
                                         ' Nothing means the check is triggered by pressing
                                         ' Preview. A control means the check is triggered by
                                         ' leaving that control, so its Validating handler runs.
                                         If c Is Nothing Then Click(f, "btnPreview") Else Leave(c)
                                     End If
                                     ' Exit is pressed in every case, so the next menu item opens
                                     ' its form afresh.
                                     Click(f, "btnExit")
                                 End Sub)
                       CType(m.GetType().GetProperty(cMenu, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance).GetValue(m), ToolStripItem).PerformClick()
                   Next
                   Ui.ExitProgram(m)
               End Sub)
        Return aSeen
    End Function

    ''' <summary>
    ''' The date boxes of the report forms: an empty To or From date, or a From date after
    ''' the To date, is refused with the form's message and nothing is previewed. The aging reports have an
    ''' as-of date only.
    ''' </summary>
    <Theory>
    <InlineData("C1DToDate", "(Date|Paid)!")>
    <InlineData("C1DFromDate", "(Date|Paid)!")>
    <InlineData("", "Range!")>
    Public Sub ReportFormsRefuseAMissingOrReversedDate(ByVal cEmpty As String, ByVal cEnds As String)
        Dim aMenu() As String = {"mnuReportsStatements", "mnuReportsInvListClosed", "mnuReportsInvListClosedInvNum", "mnuReportsInvoiceListOpen",
            "mnuReportsInvoiceListDueDate", "mnuReportsInvoiceListByCustomerUnit", "mnuReportsInvoiceListByGLCode", "mnuReportsInvoicePaidListByCustomer",
            "mnuReportsAgedAr", "mnuReportsSalesSummary", "mnuReportsSubLetJobs", "mnuReportsInvoiceCostProfit", "mnuReportsSalesSummaryTaxes",
            "mnuReportsRecieptsList", "mnuReportsReceiptsSummary", "mnuReportsBadDebtListbyCust", "mnuReportsHoursList", "mnuReportsHoursCost",
            "mnuReportsInvLabCode", "mnuReportsWorkOrderList", "mnuReportsWorkOrderDetailList", "mnuReportsQWOList", "mnuReportsPartsPurchasebyVendor",
            "mnuReportsPartsTransaction", "mnuReportsPartsSalesList", "mnuReportsPartsPOList", "mnuReportsPartsCoreTrans", "mnuReportsDecalInspection",
            "mnuReportsMVExpiry", "mnuReportsDecalExpiryFromVehicle", "mnuReportsScheduleMaint", "mnuPayablesReportsOutstandingList",
            "mnuPayablesReportsOutDueList", "mnuPayablesReportListbyInvDate", "mnuPayablesReportsListbyAcctype", "mnuPayablesReportsPaidList"}
        ' The aging lists have only a To date, their as-of date. Their From date is never touched,
        ' and they are skipped whenever the From date or the range is being tested.
        Dim aAsOf() As String = {"mnuReportsAgedAr", "mnuPayablesReportsOutstandingList"}
        Dim aSeen As List(Of String) = Refusals(aMenu, Function(f, cMenu)
                                                           If cEmpty <> "C1DToDate" AndAlso aAsOf.Contains(cMenu) Then Return f
                                                           ' From is set to tomorrow and To to today, which is
                                                           ' a reversed range. The "" row keeps both dates
                                                           ' filled and expects the range message. The other
                                                           ' rows then empty one box, so the message must be
                                                           ' about the empty date (ending "Date!" or "Paid!")
                                                           ' rather than the range.
                                                           If Not aAsOf.Contains(cMenu) Then CType(f.Controls.Find("C1DFromDate", True)(0), C1.Win.C1Input.C1DateEdit).Value = Today.AddDays(1)
                                                           CType(f.Controls.Find("C1DToDate", True)(0), C1.Win.C1Input.C1DateEdit).Value = Today
                                                           ' Assigning DBNull.Value empties the date box.
                                                           If cEmpty.Length > 0 Then CType(f.Controls.Find(cEmpty, True)(0), C1.Win.C1Input.C1DateEdit).Value = DBNull.Value
                                                           Return Nothing
                                                       End Function)
        ' Every listed form must answer exactly once. Of the 36 items, all 36 answer when To is
        ' emptied, and 34 otherwise, because the two as-of forms are skipped.
        Assert.Equal(aMenu.Length - If(cEmpty = "C1DToDate", 0, aAsOf.Length), aSeen.Count)
        ' Each answer must be a message containing "Error in" and ending as cEnds requires. A
        ' "PREVIEW" entry fails this match.
        Assert.All(aSeen, Sub(s) Assert.Matches(": Error in .*" & cEnds & "$", s))
    End Sub

    ''' <summary>
    ''' The code boxes of the report forms: a customer, vendor, name, category or part code
    ''' not on file is refused as the box is left (or, on the plain lists, as the report is asked for).
    ''' </summary>
    <Fact>
    Public Sub ReportFormsRefuseACodeNotOnFile()
        ' Each item is a menu property and a code box name, separated by a space. One menu can
        ' appear twice to test two of its boxes, as Statements does.
        Dim aMenu() As String = {"mnuReportsStatements txtCust_Code", "mnuReportsStatements txtCustName", "mnuReportsInvListClosed txtCust_Code",
            "mnuReportsInvoiceListOpen txtCust_Code", "mnuReportsInvoiceListDueDate txtCust_Code", "mnuReportsInvoiceListByCustomerUnit txtCust_Code",
            "mnuReportsInvoicePaidListByCustomer txtCust_Code", "mnuReportsAgedAr txtCust_Code", "mnuReportsSalesSummary txtCust_Code",
            "mnuReportsOutInvoicebyCust txtCust_Code", "mnuReportsInvoiceCostProfit txtCust_Code", "mnuReportsSalesSummaryTaxes txtCust_Code",
            "mnuReportsRecieptsList txtCust_Code", "mnuReportsReceiptsSummary txtCust_Code", "mnuReportsBadDebtListbyCust txtCust_Code",
            "mnuReportsDeposits txtCust_Code", "mnuReportsSubLetJobs txtVendor", "mnuReportsWorkOrderList txtCust_Code",
            "mnuReportsWorkOrderDetailList txtCust_Code", "mnuReportsQWOList txtCust_Code", "mnuReportsPartsPurchasebyVendor txtVendor",
            "mnuReportsPartsCategory txtCatCode", "mnuReportsPartsReorderList txtVendor1", "mnuReportsPartsTransaction txtCode",
            "mnuReportsPartsSalesList txtCode", "mnuReportsPartsPOList txtCode", "mnuReportsPartsCoreList txtCode", "mnuReportsPartsCoreTrans txtCode",
            "mnuReportsPartsOutstandingCore txtCode", "mnuReportsDecalInspection txtCode", "mnuReportsMVExpiry txtCust_Code",
            "mnuReportsDecalExpiryFromVehicle txtCust_Code", "mnuReportsVehicleLeinHolders txtCust_Code", "mnuReportsScheduleMaint txtCust_Code",
            "mnuPayablesReportsOutstandingList txtVendor", "mnuPayablesReportsOutDueList txtVendor", "mnuPayablesReportListbyInvDate txtVendor",
            "mnuPayablesReportsPaidList txtVendor"}
        Dim aSeen As List(Of String) = Refusals(aMenu, Function(f, cItem)
                                                           ' The second word of the item names the box to fill
                                                           ' with a code that is not on file.
                                                           Dim c As Control = f.Controls.Find(cItem.Split(" "c)(1), True)(0)
                                                           c.Text = "NO SUCH"
                                                           ' txtCode boxes are checked only when the report is
                                                           ' asked for, so Preview is pressed for them. For
                                                           ' every other box, leaving the box runs its own
                                                           ' check.
                                                           Return If(c.Name = "txtCode", Nothing, c)
                                                       End Function)
        Assert.Equal(aMenu.Length, aSeen.Count)
        ' Every form must answer with a message ending "NOT on file." or a variant with a capital
        ' F or an exclamation mark. A preview fails this match.
        Assert.All(aSeen, Sub(s) Assert.Matches(": .* NOT on [Ff]ile[.!]$", s))
    End Sub

    ''' <summary>Statements for all customers where no invoice is on file: nothing qualifies, and the form says so.</summary>
    <Fact>
    Public Sub StatementsSayWhenThereIsNothingToPrint()
        Ui.Run(Sub()
                   Dim m As FrmMain = Ui.StartOn("SAMPLE.VDB5")
                   Ui.Answer(Of PrState)(Sub(f)
                                             ' Yes and OK are prepared in order before Preview is
                                             ' pressed. The test then expects the captions "Print
                                             ' Statements" and "Preview Statement", in that order.
                                             Ui.AnswerBox("Yes")
                                             Ui.AnswerBox("OK")
                                             Click(f, "btnPreview")
                                             Click(f, "btnExit")
                                         End Sub)
                   m.mnuReportsStatements.PerformClick()
                   Assert.Equal({"Print Statements", "Preview Statement"}, Ui.Seen)
                   Ui.ExitProgram(m)
               End Sub)
    End Sub

    ''' <summary>The reorder list takes each vendor once: the same vendor in a second box is refused and cleared.</summary>
    <Fact>
    Public Sub ReorderListRefusesAVendorChosenTwice()
        Ui.Run(Sub()
                   Dim m As FrmMain = Ui.StartOn("SAMPLE.VDB5")
                   Ui.Answer(Of PrReOrder)(Sub(f)
                                               ' Leaving the first box accepts the vendor and fills
                                               ' its label. Entering the same vendor in the second
                                               ' box must raise exactly one "Vendor Verification"
                                               ' box, answered OK, and clear that second box.
                                               f.txtVendor1.Text = "PARTSRUS"
                                               Leave(f.txtVendor1)
                                               f.txtVendor2.Text = "PARTSRUS"
                                               Ui.AnswerBox("OK")
                                               Leave(f.txtVendor2)
                                               Assert.Equal({"Vendor Verification"}, Ui.Seen)
                                               Assert.Equal("", f.txtVendor2.Text)
                                               Assert.NotEqual("", f.lblVendor1.Text)
                                               Click(f, "btnExit")
                                           End Sub)
                   m.mnuReportsPartsReorderList.PerformClick()
                   Ui.ExitProgram(m)
               End Sub)
    End Sub
    ''' <summary>Hours entered on a work order's Hours screen go onto its invoice; the hours list totals them.</summary>
    <Fact>
    Public Sub TheHoursListTotalsTheHoursOfAnInvoicedWorkOrder()
        Ui.Run(Sub()
                   Dim m As FrmMain = Ui.StartOn("SAMPLE.VDB5")
                   Ui.Answer(Of FrmWO)(Sub(w)
                                           WorkOrderTests.NewOrder(w, "BAKER")
                                           Ui.Answer(Of DocHours)(Sub(d)
                                                                      ' Two technicians' hours, 2.5 and 1.25, are added
                                                                      ' one after the other. A new edit-table handler is
                                                                      ' prepared before each Add.
                                                                      For Each a() As String In {({"MECH1", "2.5"}), ({"MECH2", "1.25"})}
                                                                          Ui.Answer(Of EditTable)(Sub(ed)
                                                                                                      ed.Controls.Find("ctlEMPID", True)(0).Text = a(0)
                                                                                                      CType(ed.Controls.Find("ctlHOURDATE", True)(0), DateTimePicker).Checked = True
                                                                                                      ed.Controls.Find("ctlHOURS", True)(0).Text = a(1)
                                                                                                      ed.btnSave.PerformClick()
                                                                                                  End Sub)
                                                                          d.btnAdd.PerformClick()
                                                                      Next
                                                                      d.BtnExit.PerformClick()
                                                                  End Sub)
                                           w.mnuWOHours.PerformClick()
                                           ' Yes and then No are prepared before the invoice
                                           ' command is clicked.
                                           Ui.AnswerBox("Yes")
                                           Ui.AnswerBox("No")
                                           w.mnuWOToInvoice.PerformClick()
                                           w.mnuWOExit.PerformClick()
                                       End Sub)
                   m.mnuWorkOrder.PerformClick()
                   Dim cText As String = Preview(m, "mnuReportsHoursList", 0, "")
                   ' Hours print with two decimals, so the 2.5 entry shows as 2.50. The space
                   ' after it is the cell separator that DocText adds.
                   Assert.Matches("TAYLOR MECHANIC BAKER CO 2\.50 ", cText)
                   ' Both totals must be 2.5 + 1.25 = 3.75. The pattern [^$]* allows anything
                   ' except a dollar sign between the invoice totals and the grand totals.
                   Assert.Matches("INVOICE TOTALS: +3\.75 [^$]*GRAND TOTALS: +3\.75 ", cText)
                   Ui.ExitProgram(m)
               End Sub)
    End Sub
End Class
