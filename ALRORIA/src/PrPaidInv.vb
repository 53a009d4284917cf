' Builds a report of payment transactions that fall inside a date-paid range, either for one
' customer or for all of them, and shows it as a C1Preview document. The form checks the customer
' code and the date range first. PrintPaidInvoiceList then filters the shared transaction table to
' type 'P' rows and walks them grouped by customer id, looking up each invoice for its total and
' taxes and filling a render table with detail, customer-total and grand-total rows. Both the
' preview and print handlers call PrintPaidInvoiceList and then Pdoc.Generate, hand Pdoc to a
' PreviewNew window, and clear Pdoc afterwards. The customer lookup dialog passes its choice back
' through SysVar.iStrData.
Option Strict On
Option Explicit On
Imports VB = Microsoft.VisualBasic

Public Class PrPaidInv

    '++
    ' Print Paid Invoice List By Date Paid
    '--

    Private Sub LookCustomer()
        ' SysVar.iStrData carries the chosen code back from the lookup dialog, so it is reset to a
        ' single space before the dialog opens; the value is copied into the text box only when
        ' the dialog returns OK.
        SysVar.iStrData = " "
        Dim MyCust As New LookCust(txtCust_Code.Text.ToString, "CUSTID")
        If MyCust.ShowDialog = Windows.Forms.DialogResult.OK Then
            txtCust_Code.Text = SysVar.iStrData.ToString  ' always display Customer Code in LookCustomer
        End If
        ' A form shown with ShowDialog is not disposed when it closes, so it is disposed here.
        MyCust.Dispose()
    End Sub

    ''' <summary>
    ''' Pdoc is disposed when the form closes, so no report can be built on this form after this
    ''' point.
    ''' </summary>
    Private Sub PrPaidInv_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' release ressources
        Pdoc.Dispose()
        GC.Collect()
    End Sub

    Private Sub PrPaidInv_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Enter is turned into Tab so the user can step from field to field with Enter; Handled
        ' stops the key from being processed any further.
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Windows.Forms.SendKeys.Send("{Tab}")
        End If
    End Sub

    Private Sub PrPaidInv_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' set tooltip

        ToolTip.SetToolTip(btnExit, "Close and Exit Print Paid Invoice List by Customer")
        ToolTip.SetToolTip(btnPrint, "Print Paid Invoice List by Customer directly to Printer")
        ToolTip.SetToolTip(btnPreview, "Preview Paid Invoice List by Date Paid")

        ToolTip.SetToolTip(C1DFromDate, "Enter From Date Paid to Select Paid Invoices from")
        ToolTip.SetToolTip(C1DToDate, "Enter TO Date Paid to Select Paid Invoices to")
        ToolTip.SetToolTip(txtCust_Code, "Enter Customer Code - Press F5 or Double Click to Search / Browse Customer list")

        txtCust_Code.Clear()
        ' Letters are upper-cased as they are typed; the Validating handler also upper-cases the
        ' text, so the lookup sees the same code the user sees.
        txtCust_Code.CharacterCasing = CharacterCasing.Upper

        ' The default range covers the 30 days before today up to today, as dates without a time
        ' part.
        C1DFromDate.Value = DateAdd(DateInterval.Day, -30, Now.Date)
        C1DToDate.Value = Now.Date

        Cursor.Current = Cursors.Default

    End Sub

    Private Sub btnExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    Private Sub btnPreview_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPreview.Click

        ' Both dates must be set and From must not be after To; only the date parts are compared,
        ' so a From equal to To is accepted as a one-day range.
        If C1DToDate.ValueIsDbNull Then
            MsgBox("Error in To Date Paid!", MsgBoxStyle.OkOnly, "TO Date Paid Validation")
            Exit Sub
        End If
        If C1DFromDate.ValueIsDbNull Then
            MsgBox("Error in From Date Paid!", MsgBoxStyle.OkOnly, "From Date Paid Validation")
            Exit Sub
        End If
        Dim MyDate1, MyDate2 As Date
        MyDate1 = CDate(C1DFromDate.Value)
        MyDate2 = CDate(C1DToDate.Value)
        If (MyDate1.Date > MyDate2.Date) Then
            MsgBox("Error in Date Paid Range!", MsgBoxStyle.OkOnly, "Date Paid Range Validation")
            Exit Sub
        End If
        MyDate1 = Nothing : MyDate2 = Nothing

        Cursor.Current = Cursors.WaitCursor

        ' Inputs and buttons stay disabled while the report is built and previewed, so the handler
        ' cannot be re-entered and the filter values cannot change mid-run.
        btnPreview.Enabled = False
        btnExit.Enabled = False
        btnPrint.Enabled = False
        txtCust_Code.Enabled = False
        C1DFromDate.Enabled = False
        C1DToDate.Enabled = False

        ' Print Paid Invoice List section
        PrintPaidInvoiceList()
        ' Generate lays out the render objects that PrintPaidInvoiceList added into pages, so it
        ' must come after the build and before the preview.
        Pdoc.Generate()

        ' The last argument is False here and True in btnPrint_Click; apart from Show versus
        ' ShowDialog, it is the only difference between the two paths into PreviewNew.
        Dim dlg As New PreviewNew(Pdoc, "Print Paid Invoice List by Customer", False)
        dlg.ShowDialog(Me)
        dlg.Dispose()

        ' clear pdoc
        Pdoc.Clear()
        ' Pdoc has just been cleared because PrintPaidInvoiceList adds a new table to its body on
        ' every run; without the clear, a later report would also contain the earlier tables.
        GC.Collect()

        btnPreview.Enabled = True
        btnExit.Enabled = True
        btnPrint.Enabled = True
        txtCust_Code.Enabled = True
        C1DFromDate.Enabled = True
        C1DToDate.Enabled = True

        Cursor.Current = Cursors.Default

    End Sub

    ''' <summary>
    ''' Follows the same validation, control locking and build sequence as btnPreview_Click.
    ''' </summary>
    Private Sub btnPrint_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPrint.Click

        If C1DToDate.ValueIsDbNull Then
            MsgBox("Error in To Date Paid!", MsgBoxStyle.OkOnly, "TO Date Paid Validation")
            Exit Sub
        End If
        If C1DFromDate.ValueIsDbNull Then
            MsgBox("Error in From Date Paid!", MsgBoxStyle.OkOnly, "From Date Paid Validation")
            Exit Sub
        End If
        Dim MyDate1, MyDate2 As Date
        MyDate1 = CDate(C1DFromDate.Value)
        MyDate2 = CDate(C1DToDate.Value)
        If (MyDate1.Date > MyDate2.Date) Then
            MsgBox("Error in Date Paid Range!", MsgBoxStyle.OkOnly, "Date Paid Range Validation")
            Exit Sub
        End If
        MyDate1 = Nothing : MyDate2 = Nothing

        Cursor.Current = Cursors.WaitCursor

        btnPreview.Enabled = False
        btnExit.Enabled = False
        btnPrint.Enabled = False
        txtCust_Code.Enabled = False
        C1DFromDate.Enabled = False
        C1DToDate.Enabled = False

        Cursor.Current = Cursors.WaitCursor

        ' Print Paid Invoice List section
        PrintPaidInvoiceList()
        Pdoc.Generate()

        Dim Dialog As New PreviewNew(Pdoc, "Print Paid Invoice List by Customer", True)
        ' Show returns without waiting for the window to close, so the steps after it run straight
        ' away.
        Dialog.Show(Me)
        Dialog.Dispose()

        ' clear pdoc
        Pdoc.Clear()
        GC.Collect()
        ' Focus is returned to this form after the preview window has been opened.
        Me.Focus()
        Cursor.Current = Cursors.Default

        btnPreview.Enabled = True
        btnExit.Enabled = True
        btnPrint.Enabled = True
        txtCust_Code.Enabled = True
        C1DFromDate.Enabled = True
        C1DToDate.Enabled = True

    End Sub

    ''' <summary>
    ''' A double click does the same as F5 in the KeyDown handler and opens the customer lookup.
    ''' </summary>
    Private Sub txtCust_Code_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCust_Code.DoubleClick
        ' lookup customer
        LookCustomer()
    End Sub

    Private Sub txtCust_Code_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCust_Code.KeyDown
        If e.KeyCode = Windows.Forms.Keys.F5 Then
            e.Handled = True
            ' lookup customer
            LookCustomer()
        End If
    End Sub

    ''' <summary>
    ''' Only a non-empty code is checked; an empty box is accepted and means the report covers all
    ''' customers.
    ''' </summary>
    Private Sub txtCust_Code_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtCust_Code.Validating
        ' validate Customer Code
        Dim MyStr As String = txtCust_Code.Text.ToString.ToUpper.Trim

        lblCustName.ResetText()             ' reset label text
        If MyStr.ToString.Length > 0 Then
            If MyStr.ToString.Length < 20 Then
                ' Codes shorter than 20 characters are padded to 20 before the Find, the same
                ' padding PrintPaidInvoiceList applies before building its filter; for example,
                ' "ABC" becomes "ABC" followed by 17 spaces.
                MyStr = SysFunc.FillInSpace(MyStr.ToString, 20)   ' file filed with spaces
            End If
            ' read customer name and show in label text
            If SysVar.TCustomerTable.Find("CUST_ID:" & SysFunc.PrepareStr(MyStr.ToString), "CUSTOMER_CUSTID", False, False) Then
                ' On a match, the customer's company name is shown in the label next to the code.
                lblCustName.Text = DBFOpen.GetStrData(SysVar.TCustomerTable, "Company").ToString.Trim ' get company info
            Else
                MsgBox("Customer Code NOT on File.", MsgBoxStyle.Critical, "Customer Code Validation")
                txtCust_Code.Clear()
                ' Cancel keeps focus in the code box; because the box was just cleared, leaving it
                ' again validates an empty code, which means all customers.
                e.Cancel = True
            End If
        End If
        MyStr = Nothing
    End Sub

    ''' <summary>
    ''' Fills the header table and the detail table, then adds the detail table to Pdoc's body. iRow
    ''' is the next free detail row and is shared by the detail, customer-total and grand-total
    ''' rows. PTotals holds one customer's sums and GTotals holds the sums over every customer.
    ''' After the loop, the shared transaction table's filter is reset.
    ''' </summary>
    Private Sub PrintPaidInvoiceList()
        ' print Paid Invoice List by Customer section

        Dim iRow, n As Integer
        Dim iInvoice As Long
        Dim cName, PCustId, cCustId As String
        ' Each array has elements 0 to 6, but only 1 to 6 are used: invoice total, GST, PST, other
        ' tax 1, other tax 2 and amount paid, printed in detail columns 3 to 8.
        Dim PTotals(6), GTotals(6) As Double

        PCustId = txtCust_Code.Text.ToString.Trim
        ' An empty code is left empty here, and an empty code later selects all customers and
        ' turns on the grand totals.
        If PCustId.ToString.Length > 0 And PCustId.ToString.Length < 20 Then
            PCustId = SysFunc.FillInSpace(PCustId.ToString, 20)   ' file filed with spaces
        End If

        '/////////////////////////////////////////////////////////////////////////

        Dim RHead As New C1.C1Preview.RenderTable(Pdoc)
        Dim RDetail As New C1.C1Preview.RenderTable(Pdoc)

        ' set landscape
        Pdoc.PageLayout.PageSettings.Landscape = True
        '// set the bottom margin
        Pdoc.PageLayout.PageSettings.BottomMargin = ".3in"
        '// set the top margin
        Pdoc.PageLayout.PageSettings.TopMargin = ".3in"
        '// set the right margin
        Pdoc.PageLayout.PageSettings.RightMargin = ".3in"

        ' set left margin
        Pdoc.PageLayout.PageSettings.LeftMargin = ".3in"

        Pdoc.Style.FontName = "Times New Roman"

        ' The system value table is moved to its first record because the company name in the page
        ' header is read from that record.
        SysVar.TSysValueTable.First()

        '//////////////////////////////////////////////////////////////
        '//    Type the caption information in the page header	      //
        '//////////////////////////////////////////////////////////////
        Pdoc.PageLayout.PageHeader = RHead

        ' The header has three auto-sized columns: left-aligned date, centred title, and
        ' right-aligned page number.
        RHead.Cols(0).SizingMode = C1.C1Preview.TableSizingModeEnum.Auto
        RHead.Cols(1).SizingMode = C1.C1Preview.TableSizingModeEnum.Auto
        RHead.Cols(2).SizingMode = C1.C1Preview.TableSizingModeEnum.Auto
        RHead.Style.Spacing.Bottom = "2mm"

        RHead.Cols(0).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Left
        RHead.Cols(1).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Center
        RHead.Cols(2).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Right

        ' Row 0 spans all three columns so the company name is centred across the page; row 2 does
        ' the same for the date range.
        RHead.Cells(0, 0).SpanCols = 3
        RHead.Cells(0, 0).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Center
        RHead.Cells(0, 0).Text = DBFOpen.GetStrData(SysVar.TSysValueTable, "Company").ToString.Trim  ' get company info
        RHead.Cells(0, 0).Style.FontSize = 12
        RHead.Cells(0, 0).Style.FontBold = True
        RHead.Cells(0, 0).Style.FontUnderline = True

        RHead.Cells(1, 0).Text = "Date: " & Format(Now.Date, "MMM dd, yyyy")
        RHead.Cells(1, 0).Style.FontSize = 10
        RHead.Cells(1, 0).Style.FontBold = True

        RHead.Cells(1, 1).Text = "PAID INVOICE LIST BY CUSTOMER"
        RHead.Cells(1, 1).Style.FontSize = 10
        RHead.Cells(1, 1).Style.FontBold = True

        ' [PageNo] and [PageCount] are tags that C1Preview replaces with the actual numbers when
        ' the document is generated.
        RHead.Cells(1, 2).Text = "Page: [PageNo] of  [PageCount]"
        RHead.Cells(1, 2).Style.FontSize = 10
        RHead.Cells(1, 2).Style.FontBold = True

        RHead.Cells(2, 0).SpanCols = 3
        RHead.Cells(2, 0).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Center
        RHead.Cells(2, 0).Text = "From Date Paid: " & Format(C1DFromDate.Value, "MMM dd, yyyy") & " TO: " & Format(C1DToDate.Value, "MMM dd, yyyy")
        RHead.Cells(2, 0).Style.FontSize = 10
        RHead.Cells(2, 0).Style.FontBold = True

        '//////////////////////////////////////////////////////////////
        '//    Now type the column header information in table cells //
        '//////////////////////////////////////////////////////////////
        iRow = 0
        ' Row 0 is marked as a page-header row group so the column titles repeat at the top of
        ' every page.
        RDetail.RowGroups(0, 1).PageHeader = True

        RDetail.Cells(0, 0).Text = "CUSTOMER"
        RDetail.Cells(0, 1).Text = "DATE PAID"
        RDetail.Cells(0, 2).Text = "INVOICE"
        RDetail.Cells(0, 3).Text = "INVOICE TOTAL"
        ' The GST column title comes from SysFunc.GetTaxText and depends on the To date; the other
        ' three tax titles come from SysVar.
        RDetail.Cells(0, 4).Text = SysFunc.GetTaxText("GST", CDate(C1DToDate.Text).Date).ToString.Trim
        RDetail.Cells(0, 5).Text = SysVar.iPstText.ToString.Trim
        RDetail.Cells(0, 6).Text = SysVar.iOtherTax1Text.ToString.Trim
        RDetail.Cells(0, 7).Text = SysVar.iOtherTax2Text.ToString.Trim
        RDetail.Cells(0, 8).Text = "TOTAL PAID"

        ' The nine widths add up to 11.0, and the customer column is the widest because it holds
        ' the company name and the code.
        RDetail.Cols(0).Width = 2.6
        RDetail.Cols(1).Width = 1
        RDetail.Cols(2).Width = 0.9
        RDetail.Cols(3).Width = 1.1
        RDetail.Cols(4).Width = 1.0
        RDetail.Cols(5).Width = 1.0
        RDetail.Cols(6).Width = 1.1
        RDetail.Cols(7).Width = 1.2
        RDetail.Cols(8).Width = 1.1

        RDetail.Rows(0).Style.Font = New System.Drawing.Font("TIMES NEW ROMAN", 9, System.Drawing.FontStyle.Bold)
        RDetail.Rows(0).Style.TextAlignVert = C1.C1Preview.AlignVertEnum.Center  ' set vertical alignment to center
        RDetail.Rows(0).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Center
        RDetail.Rows(0).Style.BackColor = Color.FromArgb(225, 225, 225)  ' color of row 0

        RDetail.Cols(3).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Right
        RDetail.Cols(4).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Right
        RDetail.Cols(5).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Right
        RDetail.Cols(6).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Right
        RDetail.Cols(7).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Right
        RDetail.Cols(8).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Right

        ' print detail rows
        iRow = 1 ' starts with 1 since we've already printed the column headers
        cName = "" ' clear variables

        Dim SCutOff1, SCutOff2 As Date
        SCutOff1 = CDate(C1DFromDate.Value)       ' from date paid value
        SCutOff2 = CDate(C1DToDate.Value)       ' to date paid value

        ' clear totals
        For n = 1 To 6
            ' GTotals is cleared once per report, while PTotals is cleared at the start of each
            ' customer group.
            GTotals(n) = 0.0
        Next n

        lblMsg.Visible = True
        lblMsg.Text = "Processing Paid Invoice List..."
        lblMsg.Refresh()

        ' set index sequence and filter
        SysVar.TTransTable.ActiveIndex = "TRANS_CUSTID"

        Dim MyQuery, StrSearch As String
        ' The date bounds come from the two pickers; when a customer is chosen, a CUST_ID
        ' condition is placed in front, so the query becomes CUST_ID = code AND (date range) AND
        ' TRANSTYPE = 'P'.
        StrSearch = "(TRANSDATE >= " & "'" & SysFunc.RetDBDateFormat(SCutOff1.Date) & "'" & " AND " & "TRANSDATE <= " & "'" & SysFunc.RetDBDateFormatTime(SCutOff2.Date) & "'" & ")"
        If (PCustId.ToString.Trim.Length > 0) Then
            StrSearch = "CUST_ID = " & SysFunc.PrepareStr(PCustId.ToString) & " AND " & StrSearch.ToString
        End If

        MyQuery = StrSearch.ToString & " AND TRANSTYPE = " & "'P'"

        ' The grouping loop below starts a new customer block whenever Cust_Id changes, so it
        ' relies on this active index keeping each customer's rows together.
        SysVar.TTransTable.ActiveIndex = "TRANS_CUSTID"
        SysVar.TTransTable.SetFilter(MyQuery.ToString, True)

        SysVar.TTransTable.First()

        Dim cGst, cPst, cOtax1, cOtax2, Amt_Paid As Double
        ' Each pass of the outer loop handles one customer group and ends with that customer's
        ' totals row.
        While (SysVar.TTransTable.EndOfTable <> True)

            For n = 1 To 6
                PTotals(n) = 0.0
            Next n

            cCustId = DBFOpen.GetStrData(SysVar.TTransTable, "Cust_Id").ToString    ' customer id
            ' while in this group
            While (DBFOpen.GetStrData(SysVar.TTransTable, "Cust_Id").ToString = cCustId.ToString) And SysVar.TTransTable.EndOfTable <> True

                ' The inner loop runs until Cust_Id changes or the filtered table ends, producing
                ' one detail row per payment.
                iInvoice = DBFOpen.GetInt64Data(SysVar.TTransTable, "Invoice")
                lblMsg.Text = "Processing Customer: " & cCustId.ToString.Trim
                lblMsg.Refresh()
                cName = ""
                ' A blank customer id marks a one-time customer, whose name is taken from the
                ' invoice's Company field; if neither lookup succeeds, the name stays empty.
                If (cCustId.ToString.Trim.Length > 0) Then
                    ' customer
                    If SysVar.TCustomerTable.Find("CUST_ID:" & SysFunc.PrepareStr(cCustId.ToString), "CUSTOMER_CUSTID", False, False) Then
                        cName = DBFOpen.GetStrData(SysVar.TCustomerTable, "Company").ToString.Trim & "  " & cCustId.ToString.Trim
                    End If
                Else
                    ' one time customer
                    If SysVar.TInvoiceTable.Find("INVOICE:" & CStr(iInvoice), "INVOICE_INVOICE", False, False) Then
                        cName = "ONE-TIME  - " & DBFOpen.GetStrData(SysVar.TInvoiceTable, "Company").ToString.Trim
                    End If
                End If

                ' The taxes are reset for each row so that a payment whose invoice is not found
                ' prints zero taxes.
                cGst = 0.0 : cPst = 0.0 : cOtax1 = 0.0 : cOtax2 = 0.0 : Amt_Paid = 0.0

                RDetail.Cells(iRow, 0).Text = cName.ToString.Trim
                If (SysVar.TTransTable.Get("TransDate").IsNull) Then
                    RDetail.Cells(iRow, 1).Text = " "
                Else
                    RDetail.Cells(iRow, 1).Text = Format(SysVar.TTransTable.Get("TransDate").Value, "MMM dd, yyyy")
                End If

                RDetail.Cells(iRow, 2).Text = CStr(iInvoice)

                ' When the invoice is missing, the invoice total cell stays blank and nothing is
                ' added to PTotals(1), but the amount paid is still printed and summed.
                If SysVar.TInvoiceTable.Find("INVOICE:" & CStr(iInvoice), "INVOICE_INVOICE", False, False) Then
                    ' invoice total
                    RDetail.Cells(iRow, 3).Text = Format(DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "Total"), "$###,###,##0.00")
                    PTotals(1) = PTotals(1) + DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "Total")
                    ' GST
                    cGst = DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "Gst")
                    ' PST
                    cPst = DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "Pst")
                    ' other tax 1
                    cOtax1 = DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "OtherTax1")
                    ' other tax 2
                    cOtax2 = DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "OtherTax2")

                    ' amount paid
                    Amt_Paid = DBFOpen.GetDoubleData(SysVar.TTransTable, "Total")
                    ' The sign of the transaction Total is flipped, so -56.50 becomes 56.50 paid.
                    Amt_Paid *= -1

                    ' A full payment keeps the invoice taxes; a partial payment scales them. For
                    ' example, with an invoice Total of 113.00, Gst 5.00, Pst 8.00 and 56.50 paid,
                    ' the ratio is 0.5, giving 2.50 GST and 4.00 PST. A zero payment or zero
                    ' invoice total leaves the full taxes.
                    If (Amt_Paid = DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "Total")) Then
                        ' if amount paid = Invoice Total then/ set original tax
                        cGst = DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "Gst")
                    ElseIf (Not (Amt_Paid = 0.0) And Not (DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "Total") = 0.0)) Then
                        ' Amt_Paid is reused here to hold the ratio, which is why it is read again
                        ' before column 8.
                        Amt_Paid = Amt_Paid / DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "Total") ' get ratio
                        ' recalculate tax
                        If (Not cGst = 0.0) Then
                            cGst = cGst * Amt_Paid
                        End If
                        If (Not cPst = 0.0) Then
                            cPst = cPst * Amt_Paid
                        End If
                        If (Not cOtax1 = 0.0) Then
                            cOtax1 = cOtax1 * Amt_Paid
                        End If
                        If (Not cOtax2 = 0.0) Then
                            cOtax2 = cOtax2 * Amt_Paid
                        End If
                    End If
                End If
                ' The taxes are summed after the invoice block, so a missing invoice adds zeros.
                PTotals(2) = PTotals(2) + cGst
                PTotals(3) = PTotals(3) + cPst
                PTotals(4) = PTotals(4) + cOtax1
                PTotals(5) = PTotals(5) + cOtax2

                ' tax paid
                RDetail.Cells(iRow, 4).Text = Format(cGst, "$###,###,##0.00")
                RDetail.Cells(iRow, 5).Text = Format(cPst, "$###,###,##0.00")
                RDetail.Cells(iRow, 6).Text = Format(cOtax1, "$###,###,##0.00")
                RDetail.Cells(iRow, 7).Text = Format(cOtax2, "$###,###,##0.00")

                ' amount paid
                Amt_Paid = DBFOpen.GetDoubleData(SysVar.TTransTable, "Total")
                Amt_Paid *= -1
                RDetail.Cells(iRow, 8).Text = Format(Amt_Paid, "$###,###,##0.00")
                PTotals(6) = PTotals(6) + Amt_Paid

                ' The running customer sums are rounded to cents after every row, so small
                ' floating-point errors do not accumulate across rows.
                For n = 1 To 6
                    PTotals(n) = Math.Round(PTotals(n), 2)
                Next n

                RDetail.Rows(iRow).Style.Font = New System.Drawing.Font("TIMES NEW ROMAN", 9, System.Drawing.FontStyle.Regular)
                iRow += 1
                ' Moving to the next row before the inner condition is tested is what lets the
                ' loop detect a change of customer or the end of the table.
                SysVar.TTransTable.Next()
            End While

            ' print customer totals
            RDetail.Cells(iRow, 0).SpanCols = 3
            ' The totals row merges the first three columns for its label, so the amounts line up
            ' under columns 3 to 8.
            RDetail.Rows(iRow).Style.Font = New System.Drawing.Font("TIMES NEW ROMAN", 9, System.Drawing.FontStyle.Bold)
            RDetail.Cells(iRow, 0).Text = " CUSTOMER TOTALS:"
            RDetail.Cells(iRow, 3).Text = Format(PTotals(1), "$###,###,##0.00")
            RDetail.Cells(iRow, 4).Text = Format(PTotals(2), "$###,###,##0.00")
            RDetail.Cells(iRow, 5).Text = Format(PTotals(3), "$###,###,##0.00")
            RDetail.Cells(iRow, 6).Text = Format(PTotals(4), "$###,###,##0.00")
            RDetail.Cells(iRow, 7).Text = Format(PTotals(5), "$###,###,##0.00")
            RDetail.Cells(iRow, 8).Text = Format(PTotals(6), "$###,###,##0.00")
            iRow += 1

            ' add to grand totals
            For n = 1 To 6
                ' Each customer's rounded sums are added to the grand totals, which are then
                ' rounded again to cents.
                GTotals(n) = GTotals(n) + PTotals(n)
                GTotals(n) = Math.Round(GTotals(n), 2)
            Next n

            ' if single customer selected then cut out printing
            If (PCustId.ToString.Trim.Length > 0) Then
                ' With a single customer, the filter already limits the rows to that customer, so
                ' the report stops after the first group and no grand totals are printed.
                Exit While
            End If

        End While

        ' print Grand totals
        If (PCustId.ToString.Trim.Length = 0) Then
            ' An empty spacer row separates the last customer block from the grand totals.
            RDetail.Cells(iRow, 0).SpanCols = 11
            RDetail.Cells(iRow, 0).Text = " "

            iRow += 1
            RDetail.Rows(iRow).Style.Font = New System.Drawing.Font("TIMES NEW ROMAN", 9, System.Drawing.FontStyle.Bold)
            RDetail.Cells(iRow, 0).SpanCols = 3
            RDetail.Cells(iRow, 0).Text = " GRAND TOTALS:"
            RDetail.Cells(iRow, 3).Text = Format(GTotals(1), "$###,###,##0.00")
            RDetail.Cells(iRow, 4).Text = Format(GTotals(2), "$###,###,##0.00")
            RDetail.Cells(iRow, 5).Text = Format(GTotals(3), "$###,###,##0.00")
            RDetail.Cells(iRow, 6).Text = Format(GTotals(4), "$###,###,##0.00")
            RDetail.Cells(iRow, 7).Text = Format(GTotals(5), "$###,###,##0.00")
            RDetail.Cells(iRow, 8).Text = Format(GTotals(6), "$###,###,##0.00")
            iRow += 1
        End If

        ' now fix up the cell style of the detail table
        RDetail.CellStyle.FontSize = 9
        ' The cell style applies the 9-point size and the padding to every cell of the detail
        ' table.
        RDetail.CellStyle.Padding.All = "1mm"

        ' set border params
        RDetail.Style.Borders.All = New C1.C1Preview.LineDef("1pt", Color.Black)
        ' The outer border and all inner grid lines are drawn as 1-point black lines.
        RDetail.Style.GridLines.All = New C1.C1Preview.LineDef("1pt", Color.Black)
        RDetail.Style.GridLines.Horz = New C1.C1Preview.LineDef("1pt", Color.Black)
        RDetail.Style.GridLines.Vert = New C1.C1Preview.LineDef("1pt", Color.Black)

        '----------------------------- add table to report
        Pdoc.Body.Children.Add(RDetail)
        '-----------------------------

        RDetail = Nothing : RHead = Nothing : iRow = 0

        ' The local variables are cleared after the table has been handed to Pdoc's body.
        cName = Nothing : PCustId = Nothing : cCustId = Nothing
        Amt_Paid = 0.0 : cGst = 0.0 : cPst = 0.0 : cOtax1 = 0.0 : cOtax2 = 0.0
        PTotals = Nothing : GTotals = Nothing : iInvoice = 0
        n = 0 : SCutOff1 = Nothing : SCutOff2 = Nothing

        lblMsg.Visible = False

        ' SysVar.TTransTable is shared, so its filter is removed and it is moved back to its first
        ' row; the active index stays TRANS_CUSTID.
        SysVar.TTransTable.ResetFilter()
        SysVar.TTransTable.First()

        GC.Collect()

    End Sub

End Class
