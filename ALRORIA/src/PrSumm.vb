' Builds a sales summary report for a chosen invoice date range, either for all customers or for
' one. The preview and print buttons check the two date pickers and then call PrintSumm, which
' fills the form's shared Pdoc document with a page header table and a two-column totals table.
' After that, Pdoc is generated, handed to a PreviewNew window and cleared for the next run.
' PrintSumm makes three filtered passes over shared SysVar tables: non-void invoices in range add
' to the totals, non-invoice transactions in range make the paid amount, and non-void bad-debt
' invoices dated in range are taken off in proportion. The customer box is checked against the
' customer table on Validating and can be filled from the LookCust dialog.
Imports C1.C1Preview
Imports C1.Win.C1Input
Public Class PrSumm
    ''' <summary>
    ''' Opens the customer lookup dialog, seeded with the current code; SysVar.iStrData is reset
    ''' first and is read back into the box only when the dialog returns OK.
    ''' </summary>
    Private Sub LookCustomer()
        SysVar.iStrData = " "
        Dim _Look As New LookCust(txtCust_Code.Text.ToString, "CUSTID")
        If _Look.ShowDialog = Windows.Forms.DialogResult.OK Then
            ' The picked code is not checked here; txtCust_Code_Validating checks it when focus
            ' leaves the box.
            txtCust_Code.Text = SysVar.iStrData.ToString
        End If
        _Look.Dispose()
    End Sub

    ''' <summary>
    ''' Pdoc is shared by both report buttons for the life of the form, so it is disposed only here.
    ''' </summary>
    Private Sub PrSumm_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Pdoc.Dispose()
        GC.Collect()

    End Sub

    ''' <summary>
    ''' Turns Enter into Tab so the user can step through the date pickers and the customer box with
    ''' Enter; Handled stops the Enter key from being processed further.
    ''' </summary>
    Private Sub PrSumm_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Windows.Forms.Keys.Enter Then
            e.Handled = True
            SendKeys.Send("{Tab}")
        End If
    End Sub
    Private Sub PrSumm_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        '****************************************************
        '   LOAD ME UP
        '****************************************************
        '   LOAD TOOL TIPS
        ToolTip.SetToolTip(btnExit, "Close and Exit Print Invoice Sales Summary List")
        ToolTip.SetToolTip(btnPrint, "Print Invoice Sales Summary List directly to Printer")
        ToolTip.SetToolTip(btnPreview, "Preview Invoice Sales Summary List")
        ToolTip.SetToolTip(C1DFromDate, "Print From Invoice Date")
        ToolTip.SetToolTip(C1DToDate, "Print To Invoice Date")
        ToolTip.SetToolTip(txtCust_Code, "Enter Customer Code - Press F5 or Double Click to Search / Browse Customer File")
        ' Starts with an empty customer box, which PrintSumm treats as all customers.
        txtCust_Code.Clear()
        ' The default range is the 30 days ending today, both as date-only values, so a first
        ' click passes the From-not-after-To check.
        C1DFromDate.Value = DateAdd(DateInterval.Day, -30, Now.Date)
        C1DToDate.Value = Now.Date
        Cursor.Current = System.Windows.Forms.Cursors.Default
    End Sub

    Private Sub btnExit_Click(sender As System.Object, e As System.EventArgs) Handles btnExit.Click
        Me.Close()

    End Sub
    Private Sub btnPreview_Click(sender As System.Object, e As System.EventArgs) Handles btnPreview.Click
        '***********************************************************
        '   PREVIEW TO SCREEN
        '***********************************************************
        If C1DToDate.ValueIsDbNull Then
            MsgBox("Error in To Invoice Date!", MsgBoxStyle.OkOnly, "TO Invoice Date Validation")
            Exit Sub
        End If
        If C1DFromDate.ValueIsDbNull Then
            MsgBox("Error in From Invoice Date!", MsgBoxStyle.OkOnly, "From Invoice Date Validation")
            Exit Sub
        End If
        Dim _FDate As Date = CDate(C1DFromDate.Value)
        Dim _TDate As Date = CDate(C1DToDate.Value)
        ' Only the date parts are compared, and only a From later than To is rejected, so a
        ' one-day range with equal dates is allowed.
        If Date.Compare(_FDate.Date, _TDate.Date) > 0 Then
            MsgBox("Error in Invoice Date Range!", MsgBoxStyle.OkOnly, "Invoice Date Range Validation")
            _FDate = Nothing
            _TDate = Nothing
            Exit Sub
        End If
        Cursor.Current = Cursors.WaitCursor
        ' The buttons stay disabled while the report is built and the modal preview is open, so a
        ' second click cannot run PrintSumm on the same Pdoc.
        btnPreview.Enabled = False
        btnExit.Enabled = False
        btnPrint.Enabled = False
        ' Order matters: PrintSumm adds the tables to Pdoc, Generate lays out the pages, and Clear
        ' afterwards empties Pdoc so the next run does not append a second copy of the tables to
        ' its body.
        PrintSumm()
        Pdoc.Generate()
        ' ShowDialog blocks until the preview window closes, so Clear below runs only after the
        ' user is done with the document.
        Dim _Preview As New PreviewNew(Pdoc, "Print Sales Summary", False)
        _Preview.ShowDialog(Me)
        _Preview.Dispose()
        Pdoc.Clear()
        GC.Collect()
        btnPreview.Enabled = True
        btnExit.Enabled = True
        btnPrint.Enabled = True
        _FDate = Nothing
        _TDate = Nothing
        Cursor.Current = Cursors.Default
    End Sub
    Private Sub btnPrint_Click(sender As System.Object, e As System.EventArgs) Handles btnPrint.Click
        '***********************************************************
        '   PRINT THE SUMMARY LIST
        '***********************************************************
        If C1DToDate.ValueIsDbNull Then
            MsgBox("Error in To Invoice Date!", MsgBoxStyle.OkOnly, "TO Invoice Date Validation")
            Exit Sub
        End If
        If C1DFromDate.ValueIsDbNull Then
            MsgBox("Error in From Invoice Date!", MsgBoxStyle.OkOnly, "From Invoice Date Validation")
            Exit Sub
        End If
        Dim _FDate As Date = CDate(C1DFromDate.Value)
        Dim _TDate As Date = CDate(C1DToDate.Value)
        If Date.Compare(_FDate.Date, _TDate.Date) > 0 Then
            MsgBox("Error in Invoice Date Range!", MsgBoxStyle.OkOnly, "Invoice Date Range Validation")
            _FDate = Nothing
            _TDate = Nothing
            Exit Sub
        End If
        Cursor.Current = Cursors.WaitCursor
        btnPreview.Enabled = False
        btnExit.Enabled = False
        btnPrint.Enabled = False
        Cursor.Current = Cursors.WaitCursor
        PrintSumm()
        Pdoc.Generate()
        ' Differs from the preview path only in the third PreviewNew argument and in opening the
        ' window with Show instead of ShowDialog.
        Dim _Preview As New PreviewNew(Pdoc, "Print Sales Summary", True)
        _Preview.Show(Me)
        _Preview.Dispose()
        Pdoc.Clear()
        GC.Collect()
        Me.Focus()
        Cursor.Current = Cursors.Default
        btnPreview.Enabled = True
        btnExit.Enabled = True
        btnPrint.Enabled = True
        _FDate = Nothing
        _TDate = Nothing

    End Sub

    Private Sub txtCust_Code_DoubleClick(sender As System.Object, e As System.EventArgs) Handles txtCust_Code.DoubleClick
        LookCustomer()
    End Sub
    Private Sub txtCust_Code_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles txtCust_Code.KeyDown
        If e.KeyCode = Windows.Forms.Keys.F5 Then
            e.Handled = True
            LookCustomer()
        End If
    End Sub

    Private Sub txtCust_Code_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles txtCust_Code.Validating
        ' Upper-cases and trims the entry; an empty box is accepted and means all customers.
        Dim _Temp As String = txtCust_Code.Text.ToString.ToUpper.Trim
        ' The name label is cleared first, so a stale name never stays after a failed or empty
        ' entry.
        lblCustName.ResetText()
        If _Temp.ToString.Length > 0 Then
            ' Codes shorter than 20 characters are padded through SysFunc.FillInSpace, the same
            ' width PrintSumm uses for its lookup and filters.
            If _Temp.ToString.Length < 20 Then
                _Temp = SysFunc.FillInSpace(_Temp.ToString, 20)
            End If
            If SysVar.TCustomerTable.Find("CUST_ID:" & SysFunc.PrepareStr(_Temp.ToString), "CUSTOMER_CUSTID", False, False) Then
                lblCustName.Text = DBFOpen.GetStrData(SysVar.TCustomerTable, "Company").ToString.Trim
            Else
                MsgBox("Customer Code NOT on File.", MsgBoxStyle.Critical, "Customer Code Validation")
                txtCust_Code.Clear()
                ' Cancel keeps focus in the box after it is cleared; the now-empty box then passes
                ' the next Validating.
                e.Cancel = True
            End If
        End If
        _Temp = Nothing

    End Sub

#Region "Print Invoice Transaction List"
    '======================================================================
    '   CREATE AND PRINT THE INVOICED LIST
    '+=====================================================================
    Private Sub PrintSumm()
        Dim _Rows As Integer = 0
        Dim _CustName As String = ""
        Dim _CustCode As String = ""
        ' Indexes 1 to 13 hold the report totals and index 0 is not used. Indexes 1 to 11 mirror
        ' the invoice fields Parts through Total, 12 is the paid amount from transactions, and 13
        ' is OutStand.
        Dim _Total(13) As Double
        _CustCode = txtCust_Code.Text.ToString.Trim
        ' Uses the same 20-character padding as Validating. An empty box leaves _CustCode empty,
        ' and every later branch then takes the all-customers path.
        If _CustCode.ToString.Length > 0 Then
            If _CustCode.ToString.Length < 20 Then
                _CustCode = SysFunc.FillInSpace(_CustCode.ToString, 20)
            End If
        End If

        '*************************************************
        '   CREATE THE DETAIL TABLES
        '*************************************************
        '   CREATE DETAIL TABLES
        Dim _THdr As New RenderTable(Pdoc)
        Dim _Trans As New RenderTable(Pdoc)
        '   SET MARGINS FOR 8.5 x 11.0 inch PAPER
        Pdoc.PageLayout.PageSettings.BottomMargin = ".3in"
        Pdoc.PageLayout.PageSettings.TopMargin = ".3in"
        Pdoc.PageLayout.PageSettings.RightMargin = ".3in"
        Pdoc.PageLayout.PageSettings.LeftMargin = ".3in"
        Pdoc.Style.FontName = "Times New Roman"
        ' Moves to the first system-values record, so the Company read for the header title comes
        ' from that record.
        SysVar.TSysValueTable.First()
        '   SET UP HEADER TABLE 
        Pdoc.PageLayout.PageHeader = _THdr
        _THdr.Cols(0).SizingMode = TableSizingModeEnum.Stretch
        _THdr.Cols(1).SizingMode = TableSizingModeEnum.Stretch
        _THdr.Cols(2).SizingMode = TableSizingModeEnum.Stretch
        '   SETS Spacing BELOW THE HEADER LINES
        _THdr.Style.Spacing.Bottom = "2mm"
        _THdr.Cols(0).Style.TextAlignHorz = AlignHorzEnum.Left
        _THdr.Cols(1).Style.TextAlignHorz = AlignHorzEnum.Center
        _THdr.Cols(2).Style.TextAlignHorz = AlignHorzEnum.Right
        '   ADD LINES TO HEADER
        _THdr.Cells(0, 0).SpanCols = 3
        _THdr.Cells(0, 0).Style.TextAlignHorz = AlignHorzEnum.Center
        _THdr.Cells(0, 0).Text = DBFOpen.GetStrData(SysVar.TSysValueTable, "Company").ToString.Trim
        _THdr.Cells(0, 0).Style.FontSize = 12
        _THdr.Cells(0, 0).Style.FontBold = True
        _THdr.Cells(0, 0).Style.FontUnderline = True
        _THdr.Cells(1, 0).Text = "Date: " & Format(Now.Date, "MMM dd, yyyy")
        _THdr.Cells(1, 0).Style.FontSize = 10
        _THdr.Cells(1, 0).Style.FontBold = True
        _THdr.Cells(1, 1).Text = "SALES SUMMARY"
        _THdr.Cells(1, 1).Style.FontSize = 10
        _THdr.Cells(1, 1).Style.FontBold = True
        ' [PageNo] and [PageCount] are tags that the preview library replaces with page numbers
        ' when Pdoc is generated.
        _THdr.Cells(1, 2).Text = "Page: [PageNo] of  [PageCount]"
        _THdr.Cells(1, 2).Style.FontSize = 10
        _THdr.Cells(1, 2).Style.FontBold = True
        _THdr.Cells(2, 0).SpanCols = 3
        _THdr.Cells(2, 0).Style.TextAlignHorz = AlignHorzEnum.Center
        ' Shows the picker values, which the calling button has already checked before PrintSumm
        ' runs.
        _THdr.Cells(2, 0).Text = "From Invoice Date: " & Format(C1DFromDate.Value, "MMM dd, yyyy") & " TO: " & Format(C1DToDate.Value, "MMM dd, yyyy")
        _THdr.Cells(2, 0).Style.FontSize = 10
        _THdr.Cells(2, 0).Style.FontBold = True
        _THdr.Cells(3, 0).SpanCols = 3
        _THdr.Cells(3, 0).Style.TextAlignHorz = AlignHorzEnum.Center
        _THdr.Cells(3, 0).Text = "Total Invoiced for the Period MINUS Bad Debts Marked PLUS Bad Debts Received"
        _THdr.Cells(3, 0).Style.FontSize = 10
        _THdr.Cells(3, 0).Style.FontBold = True
        '   SET UP DETAIL TABLE
        _Rows = 0
        _Trans.RowGroups(0, 1).PageHeader = True 'CAUSE HEADER TO DEFINE AS REPEATING HEADER ON FOLLOWING PAGES
        _Trans.Cells(0, 0).Text = "DESCRIPTION"
        _Trans.Cells(0, 1).Text = "VALUE"
        '   SET HEADER LOOK FOR DETAIL
        _Trans.Rows(0).Style.Font = New Font("TIMES NEW ROMAN", 9, FontStyle.Bold)
        _Trans.Rows(0).Style.TextAlignVert = AlignVertEnum.Center
        _Trans.Rows(0).Style.TextAlignHorz = AlignHorzEnum.Center
        _Trans.Rows(0).Style.BackColor = Color.FromArgb(225, 225, 225)
        _Trans.Cols(0).Width = 4.0 '4in
        _Trans.Cols(1).Width = 1.5 '1.5in
        _Trans.Cols(0).Style.TextAlignHorz = AlignHorzEnum.Right
        _Trans.Cols(1).Style.TextAlignHorz = AlignHorzEnum.Right
        ' Row 0 is the column header, so data rows start at index 1; each later block writes at
        ' _Rows and then advances it.
        _Rows = 1

        '   INVOICE DETAILS
        Dim _ITDate As Date
        Dim _IFDate As Date
        Dim x As Integer = 0
        Dim _Inv As Boolean = True
        Dim _NumInv As Double = 0
        Dim _Val As Double = 0
        ' Resets every total for this run; index 0 is left as it is.
        For x = 1 To 13
            _Total(x) = 0
        Next
        ' The progress label is refreshed explicitly because the UI thread is busy in this method
        ' and would not repaint it otherwise.
        lblMsg.Visible = True
        lblMsg.Text = "Processing Invoice Sales Summary List..."
        lblMsg.Refresh()
        _ITDate = CDate(C1DToDate.Value)
        _IFDate = CDate(C1DFromDate.Value)
        SysVar.TInvoiceTable.ActiveIndex = "INVOICE_CUSTINV"
        If _CustCode.ToString.Trim.Length > 0 Then
            ' The range is inclusive at both ends. The To date goes through RetDBDateFormatTime
            ' rather than RetDBDateFormat, and when a customer is chosen the padded code is added
            ' as a CUST_ID condition.
            SysVar.TInvoiceTable.SetFilter("(INVDATE >= '" & SysFunc.RetDBDateFormat(_IFDate.Date) & _
                                           "' AND INVDATE <= '" & SysFunc.RetDBDateFormatTime(_ITDate.Date) & "') AND CUST_ID = " & SysFunc.PrepareStr(_CustCode.ToString), True)
        Else
            SysVar.TInvoiceTable.SetFilter("INVDATE >= '" & SysFunc.RetDBDateFormat(_IFDate.Date) & _
                                           "' AND INVDATE <= '" & SysFunc.RetDBDateFormatTime(_ITDate.Date) & "'", True)
        End If
        SysVar.TInvoiceTable.ActiveIndex = "INVOICE_CUSTINV"
        SysVar.TInvoiceTable.First()
        ' Walks every invoice that passes the filter; void invoices are skipped entirely and do
        ' not count toward _NumInv.
        While SysVar.TInvoiceTable.EndOfTable = False
            _Inv = True
            If DBFOpen.GetStrData(SysVar.TInvoiceTable, "InvStat").ToString.Trim.ToUpper = "OPEN" Then
            End If
            If DBFOpen.GetBooleanData(SysVar.TInvoiceTable, "Void") = True Then
                _Inv = False
            End If
            If _Inv = True Then          'INV FOR PRINTING 
                _NumInv += 1
                _Total(1) += DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "Parts")
                _Total(2) += DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "Labour")
                _Total(3) += DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "Supplies")
                _Total(4) += DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "Discount")
                _Total(5) += DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "SubTot")
                _Total(6) += DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "Interest")
                _Total(7) += DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "Gst")
                _Total(8) += DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "Pst")
                _Total(9) += DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "OtherTax1")
                _Total(10) += DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "OtherTax2")
                _Total(11) += DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "Total")
                _Total(13) += DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "OutStand")
                ' All 13 totals are rounded to cents after each invoice, so the running sums never
                ' carry more than two decimals; totals this record did not touch are unchanged by
                ' the rounding.
                For x = 1 To 13
                    _Total(x) = Math.Round(_Total(x), 2)
                Next

            End If
            SysVar.TInvoiceTable.Next()
        End While
        ' The filter is removed so SysVar.TInvoiceTable is unfiltered for the bad-debt pass below
        ' and for any later user of the shared table.
        SysVar.TInvoiceTable.ResetFilter()

        SysVar.TTransTable.ActiveIndex = "TRANS_TDATECUST"
        If _CustCode.ToString.Trim.Length > 0 Then
            ' Same range and customer conditions as the invoice pass, applied to TRANSDATE.
            SysVar.TTransTable.SetFilter("(TRANSDATE >= '" & SysFunc.RetDBDateFormat(_IFDate.Date) & _
                                           "' AND TRANSDATE <= '" & SysFunc.RetDBDateFormatTime(_ITDate.Date) & "') AND CUST_ID = " & SysFunc.PrepareStr(_CustCode.ToString), True)
        Else
            SysVar.TTransTable.SetFilter("TRANSDATE >= '" & SysFunc.RetDBDateFormat(_IFDate.Date) & _
                                           "' AND TRANSDATE <= '" & SysFunc.RetDBDateFormatTime(_ITDate.Date) & "'", True)
        End If
        SysVar.TTransTable.ActiveIndex = "TRANS_TDATECUST"
        SysVar.TTransTable.First()
        While SysVar.TTransTable.EndOfTable = False
            If DBFOpen.GetStrData(SysVar.TTransTable, "TransType").ToString.Trim.ToUpper <> "I" Then
                _Total(12) += (DBFOpen.GetDoubleData(SysVar.TTransTable, "Total") * -1)
                _Total(12) = Math.Round(_Total(12), 2)
            End If
            SysVar.TTransTable.Next()
        End While
        SysVar.TTransTable.ResetFilter()

        '   ADJUST FOR BAD DEBTS
        SysVar.TInvoiceTable.ActiveIndex = "INVOICE_FROMBD"
        If _CustCode.ToString.Trim.Length > 0 Then
            SysVar.TInvoiceTable.SetFilter("BadDebt = True AND (AsOfBd >= '" & SysFunc.RetDBDateFormat(_IFDate.Date) & _
                                           "' AND AsOfBd <= '" & SysFunc.RetDBDateFormatTime(_ITDate.Date) & "') AND CUST_ID = " & SysFunc.PrepareStr(_CustCode.ToString), True)
        Else
            SysVar.TInvoiceTable.SetFilter("BadDebt = True AND (AsOfBd >= '" & SysFunc.RetDBDateFormat(_IFDate.Date) & _
                                           "' AND AsOfBd <= '" & SysFunc.RetDBDateFormatTime(_ITDate.Date) & "')", True)
        End If

        SysVar.TInvoiceTable.ActiveIndex = "INVOICE_FROMBD"
        SysVar.TInvoiceTable.First()
        While SysVar.TInvoiceTable.EndOfTable = False
            _Inv = True
            If DBFOpen.GetStrData(SysVar.TInvoiceTable, "InvStat").ToString.Trim.ToUpper = "OPEN" Then
            End If
            If DBFOpen.GetBooleanData(SysVar.TInvoiceTable, "Void") = True Then
                _Inv = False
            End If
            If _Inv = True Then          'INV FOR PRINTING 
                ' _Val is the share of each field that is taken off: 1 when nothing is paid,
                ' otherwise 1 - (-Amt_Paid / Total). For Amt_Paid -40 on a Total of 100, _Val = 1
                ' - 40/100 = 0.6, so Parts of 50 lowers _Total(1) by 30.
                _Val = 1
                If DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "Amt_Paid") <> 0 Then
                    _Val = DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "Amt_Paid") * -1
                    _Val = _Val / DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "Total")
                    _Val = 1 - _Val
                End If
                ' The same share is subtracted from every invoice field, so the bad-debt invoice
                ' reduces Parts through OutStand consistently; _Total(12) and _NumInv are not
                ' changed by this pass.
                _Total(1) -= DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "Parts") * _Val
                _Total(2) -= DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "Labour") * _Val
                _Total(3) -= DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "Supplies") * _Val
                _Total(4) -= DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "Discount") * _Val
                _Total(5) -= DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "SubTot") * _Val
                _Total(6) -= DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "Interest") * _Val
                _Total(7) -= DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "Gst") * _Val
                _Total(8) -= DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "Pst") * _Val
                _Total(9) -= DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "OtherTax1") * _Val
                _Total(10) -= DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "OtherTax2") * _Val
                _Total(11) -= DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "Total") * _Val
                _Total(13) -= DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "OutStand") * _Val
                For x = 1 To 13
                    _Total(x) = Math.Round(_Total(x), 2)
                Next
            End If
            SysVar.TInvoiceTable.Next()
        End While
        ' Clears the bad-debt filter on the shared invoice table, as after the first pass.
        SysVar.TInvoiceTable.ResetFilter()

        '   CUSTOMER GROUPING
        If _CustCode.ToString.Trim.Length > 0 Then
            lblMsg.Text = "Processing Customer: " & _CustCode.ToString.Trim
            lblMsg.Refresh()
            _Trans.Cells(_Rows, 0).SpanCols = 2
            _CustName = " "
            If SysVar.TCustomerTable.Find("CUST_ID:" & SysFunc.PrepareStr(_CustCode.ToString), "CUSTOMER_CUSTID", False, False) Then
                _CustName = DBFOpen.GetStrData(SysVar.TCustomerTable, "Company").ToString.Trim & "  " & _CustCode.ToString.Trim
            End If
            _Trans.Cells(_Rows, 0).Text = _CustName.ToString
            _Trans.Rows(_Rows).Style.Font = New Font("TIMES NEW ROMAN", 9, FontStyle.Bold)
            _Trans.Rows(_Rows).Style.BackColor = Color.FromArgb(225, 225, 225)
            _Rows += 1
        End If

        _Trans.Cells(_Rows, 0).Text = "Total Number of Invoices: "
        ' The count is formatted with thousands separators and no decimals, so 1234 shows as
        ' 1,234.
        _Trans.Cells(_Rows, 1).Text = Format(_NumInv, "###,###,##0")
        _Trans.Rows(_Rows).Style.Font = New Font("TIMES NEW ROMAN", 9, FontStyle.Bold)
        _Rows += 1
        _Trans.Cells(_Rows, 0).Text = "Total Parts $$: "
        _Trans.Cells(_Rows, 1).Text = Format(_Total(1), "$###,###,##0.00")
        _Trans.Rows(_Rows).Style.Font = New Font("TIMES NEW ROMAN", 9, FontStyle.Bold)
        _Rows += 1
        _Trans.Cells(_Rows, 0).Text = "Total Labour $$: "
        _Trans.Cells(_Rows, 1).Text = Format(_Total(2), "$###,###,##0.00")
        _Trans.Rows(_Rows).Style.Font = New Font("TIMES NEW ROMAN", 9, FontStyle.Bold)
        _Rows += 1
        _Trans.Cells(_Rows, 0).Text = "Total Shop Supplies $$: "
        _Trans.Cells(_Rows, 1).Text = Format(_Total(3), "$###,###,##0.00")
        _Trans.Rows(_Rows).Style.Font = New Font("TIMES NEW ROMAN", 9, FontStyle.Bold)
        _Rows += 1
        _Trans.Cells(_Rows, 0).Text = "Minus Total Discount $$: "
        _Trans.Cells(_Rows, 1).Text = Format(_Total(4), "$###,###,##0.00")
        _Trans.Rows(_Rows).Style.Font = New Font("TIMES NEW ROMAN", 9, FontStyle.Bold)
        _Rows += 1
        ' A row with only a back colour and no text makes a shaded blank separator before the
        ' sub-total.
        _Trans.Rows(_Rows).Style.BackColor = Color.FromArgb(225, 225, 225)
        _Rows += 1
        _Trans.Cells(_Rows, 0).Text = "Sub-Total $$: "
        _Trans.Cells(_Rows, 1).Text = Format(_Total(5), "$###,###,##0.00")
        _Trans.Rows(_Rows).Style.Font = New Font("TIMES NEW ROMAN", 9, FontStyle.Bold)
        _Rows += 1
        _Trans.Cells(_Rows, 0).Text = "Total Overdue Interest Charged $$: "
        _Trans.Cells(_Rows, 1).Text = Format(_Total(6), "$###,###,##0.00")
        _Trans.Rows(_Rows).Style.Font = New Font("TIMES NEW ROMAN", 9, FontStyle.Bold)
        _Rows += 1
        ' The GST label comes from SysFunc.GetTaxText for the To date, which is read from the
        ' picker's text rather than its Value.
        _Trans.Cells(_Rows, 0).Text = SysFunc.GetTaxText("GST", CDate(C1DToDate.Text).Date).ToString.Trim & " $$: "
        _Trans.Cells(_Rows, 1).Text = Format(_Total(7), "$###,###,##0.00")
        _Trans.Rows(_Rows).Style.Font = New Font("TIMES NEW ROMAN", 9, FontStyle.Bold)
        _Rows += 1
        ' The PST row is printed only when its total is non-zero, so _Rows advances one less when
        ' it is skipped; the two other-tax rows always print.
        If _Total(8) <> 0 Then
            _Trans.Cells(_Rows, 0).Text = SysVar.iPstText.ToString.Trim & " $$: "
            _Trans.Cells(_Rows, 1).Text = Format(_Total(8), "$###,###,##0.00")
            _Trans.Rows(_Rows).Style.Font = New Font("TIMES NEW ROMAN", 9, FontStyle.Bold)
            _Rows += 1
        End If
        _Trans.Cells(_Rows, 0).Text = SysVar.iOtherTax1Text.ToString.Trim & " $$: "
        _Trans.Cells(_Rows, 1).Text = Format(_Total(9), "$###,###,##0.00")
        _Trans.Rows(_Rows).Style.Font = New Font("TIMES NEW ROMAN", 9, FontStyle.Bold)
        _Rows += 1
        _Trans.Cells(_Rows, 0).Text = SysVar.iOtherTax2Text.ToString.Trim & " $$: "
        _Trans.Cells(_Rows, 1).Text = Format(_Total(10), "$###,###,##0.00")
        _Trans.Rows(_Rows).Style.Font = New Font("TIMES NEW ROMAN", 9, FontStyle.Bold)
        _Rows += 1
        ' Another shaded blank separator, this time before the grand total; a third follows before
        ' the payment rows.
        _Trans.Rows(_Rows).Style.BackColor = Color.FromArgb(225, 225, 225)
        _Rows += 1
        _Trans.Cells(_Rows, 0).Text = "Total $$: "
        _Trans.Cells(_Rows, 1).Text = Format(_Total(11), "$###,###,##0.00")
        _Trans.Rows(_Rows).Style.Font = New Font("TIMES NEW ROMAN", 9, FontStyle.Bold)
        _Rows += 1
        _Trans.Rows(_Rows).Style.BackColor = Color.FromArgb(225, 225, 225)
        _Rows += 1
        _Trans.Cells(_Rows, 0).Text = "Amount Paid $$: "
        _Trans.Cells(_Rows, 1).Text = Format(_Total(12), "$###,###,##0.00")
        _Trans.Rows(_Rows).Style.Font = New Font("TIMES NEW ROMAN", 9, FontStyle.Bold)
        _Rows += 1
        _Trans.Cells(_Rows, 0).Text = "Amount Outstanding $$: "
        _Trans.Cells(_Rows, 1).Text = Format(_Total(13), "$###,###,##0.00")
        _Trans.Rows(_Rows).Style.Font = New Font("TIMES NEW ROMAN", 9, FontStyle.Bold)
        _Rows += 1

        '   ADD SPACES AT THE END OF THE DETAIL 
        _Rows += 1
        _Trans.Cells(_Rows, 0).Text = " "
        _Rows += 1
        _Rows += 1
        _Trans.Cells(_Rows, 0).Text = " "
        _Rows += 1

        '   ADD INFO NOTICE

        _Trans.Cells(_Rows, 0).SpanCols = 2
        ' The notice cell spans both columns and two rows so the long sentence can wrap across the
        ' full width of the table.
        _Trans.Cells(_Rows, 0).SpanRows = 2
        _Trans.Cells(_Rows, 0).Style.TextAlignHorz = AlignHorzEnum.Center
        _Trans.Cells(_Rows, 0).Text = "Sales Summary of Invoices created within the Invoice Date Range selected. Transactions from Invoices created before or after are not included."
        _Trans.Rows(_Rows).Style.Font = New Font("TIMES NEW ROMAN", 9, FontStyle.Bold)

        '   SET GENERAL DETAIL TABLE STYLE
        _Trans.CellStyle.FontSize = 9
        _Trans.CellStyle.Padding.All = "1mm"
        '  SET UP LINES ON THE TRANSACTION AND HEADER RENDER TABLES
        _Trans.Style.Borders.All = New LineDef("1pt", Color.Black)
        _Trans.Style.GridLines.All = New LineDef("1pt", Color.Black)
        _Trans.Style.GridLines.Horz = New LineDef("1pt", Color.Black)
        _Trans.Style.GridLines.Vert = New LineDef("1pt", Color.Black)
        '   INCLUDE THE DETAIL TABLE TO THE BODY OF THE DOCUMENT 
        Pdoc.Body.Children.Add(_Trans)
        _Trans = Nothing
        _THdr = Nothing
        _Rows = Nothing
        _CustName = Nothing
        _CustCode = Nothing
        _Total = Nothing
        _ITDate = Nothing
        _IFDate = Nothing
        x = Nothing
        _Inv = Nothing
        _Val = Nothing
        _NumInv = Nothing
        ' Hides the progress label that was shown while the tables were read.
        lblMsg.Visible = False
        GC.Collect()

    End Sub
#End Region

End Class
