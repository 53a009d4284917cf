' Builds an A/R receipts summary for a chosen receipt date range and an optional single customer,
' then shows it for preview or for printing. The Preview and Print handlers both check the dates,
' lock the buttons, call PrintRecSum to fill the form's Pdoc document, call Pdoc.Generate, pass
' Pdoc to PreviewNew and then clear Pdoc for the next run. PrintRecSum reads shared SysVar tables:
' payment types for the breakdown, the first system value row for the company heading, and the
' cash table. It filters the cash table by date and customer, walks it in customer ID order, and
' removes the filter at the end. The customer code box gets its value from a LookCust lookup
' through SysVar.iStrData, and the Validating handler checks the code against the customer table.
Imports C1.C1Preview
Imports C1.C1Report

Public Class PrRecSum
    ''' <summary>
    ''' LookCust returns the picked customer only through the shared SysVar.iStrData, so that value
    ''' is blanked first. The text box changes only when the dialog returns OK; a cancel leaves the
    ''' typed code as it was.
    ''' </summary>
    Private Sub LookCustomer()
        '************************************************************
        '*   Reset Temporary Key Value
        '************************************************************
        SysVar.iStrData = " "
        Dim xLookUp As New LookCust(txtCust_Code.Text.ToString, "CUSTID")
        If (xLookUp.ShowDialog() = DialogResult.OK) Then
            txtCust_Code.Text = SysVar.iStrData.ToString
        End If
        ' A form shown with ShowDialog is not disposed when it closes, so it is released here.
        xLookUp.Dispose()
    End Sub

    ''' <summary>
    ''' Pdoc is disposed here, so nothing may use it once the form has begun closing.
    ''' </summary>
    Private Sub PrRecSum_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        '******************************************************
        '** Release report resources and release application memory
        '******************************************************
        Pdoc.Dispose()
        GC.Collect()
    End Sub

    Private Sub PrRecSum_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        '****************************************
        '** @ MyBase Form - KeyDown, hit Return equal Press TAB Key
        '****************************************
        If (e.KeyCode = Keys.Enter) Then
            ' Marking the key handled stops Enter from reaching the control, and the sent Tab
            ' moves focus to the next control instead.
            e.Handled = True
            SendKeys.Send("{Tab}")
        End If
    End Sub

    Private Sub PrRecSum_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        '*********************************************************************
        '* Set Tool Tips
        '*********************************************************************
        toolTip.SetToolTip(btnExit, "Close and Exit Print A/R Receipts Summary")
        toolTip.SetToolTip(btnPrint, "Print A/R Receipts Summary directly to Printer")
        toolTip.SetToolTip(btnPreview, "Preview A/R Receipts Summary")
        toolTip.SetToolTip(C1DFromDate, "Print From A/R Receipt Date")
        toolTip.SetToolTip(C1DToDate, "Print To A/R Receipt Date")
        toolTip.SetToolTip(txtCust_Code, "Enter Customer Code - Press F5 or Double Click to Search / Browse Customer File")

        '************************************************************
        '*   Reset Variables
        '************************************************************
        txtCust_Code.Clear()
        ' The default range runs from 30 days before today up to today; Now.Date drops the time of
        ' day, so both ends fall at midnight.
        C1DFromDate.Value = DateAdd(DateInterval.Day, -30, Now.Date)
        C1DToDate.Value = Now.Date
        Cursor.Current = System.Windows.Forms.Cursors.Default
    End Sub

    Private Sub btnExit_Click(sender As System.Object, e As System.EventArgs) Handles btnExit.Click
        '*************************************************************************
        '* Exit the Routine
        '*************************************************************************
        Me.Close()
    End Sub

    ''' <summary>
    ''' The To date is checked before the From date. The range check compares .Date only, so a From
    ''' and To on the same day always pass.
    ''' </summary>
    Private Sub btnPreview_Click(sender As System.Object, e As System.EventArgs) Handles btnPreview.Click
        Dim t1, T2 As Date

        '******************************************
        '* Process Only if Data Validation is True
        '******************************************
        If (C1DToDate.ValueIsDbNull) Then
            MsgBox("Error in To Receipt Date!", 0 + 0, "TO Receipt Date Validation")
            Exit Sub
        End If

        If (C1DFromDate.ValueIsDbNull) Then
            MsgBox("Error in From Receipt Date!", 0 + 0, "From Receipt Date Validation")
            Exit Sub
        End If

        t1 = CDate(C1DFromDate.Value)
        T2 = CDate(C1DToDate.Value)
        If (t1.Date > T2.Date) Then
            MsgBox("Error in Receipt Date Range!", 0 + 0, "Receipt Date Range Validation")
            Exit Sub
        End If

        '************************************************************
        '* Disabled All Button 
        '************************************************************
        Cursor.Current = Cursors.WaitCursor
        btnPreview.Enabled = False
        btnExit.Enabled = False
        btnPrint.Enabled = False

        '****************************************
        '** PROCESS RECEIPT SMMARY
        '****************************************
        PrintRecSum()
        Pdoc.Generate()                     ' Generate Complete 

        ' The Print button passes True here with the same title; this button passes False.
        Dim objPrintPreviewDialog As New PreviewNew(Pdoc, "Print A/R Receipts Summary List", False)
        ' ShowDialog blocks until the preview window closes, so Pdoc is cleared only after the
        ' user has finished with it.
        objPrintPreviewDialog.ShowDialog(Me)
        objPrintPreviewDialog.Dispose()

        ' PrintRecSum adds a new table to Pdoc.Body on every call, so without this Clear a second
        ' run would append to the first report.
        Pdoc.Clear()
        GC.Collect()

        '***********************************************
        '* Enabled All Button 
        '************************************************************
        btnPreview.Enabled = True
        btnExit.Enabled = True
        btnPrint.Enabled = True
        Cursor.Current = System.Windows.Forms.Cursors.Default

        t1 = System.DateTime.MinValue               ' Reset date variable
        T2 = System.DateTime.MinValue               ' Reset date variable
    End Sub

    ''' <summary>
    ''' Validation and button locking match btnPreview_Click. Here the PreviewNew window is opened
    ''' with Show rather than ShowDialog, so control returns at once and the disposal and Pdoc.Clear
    ''' below run as soon as the window opens.
    ''' </summary>
    Private Sub btnPrint_Click(sender As System.Object, e As System.EventArgs) Handles btnPrint.Click
        Dim t1, T2 As Date

        '******************************************
        '* Process Only if Data Validation is True
        '******************************************
        If (C1DToDate.ValueIsDbNull) Then
            MsgBox("Error in To Receipt Date!", 0 + 0, "TO Receipt Date Validation")
            Exit Sub
        End If

        If (C1DFromDate.ValueIsDbNull) Then
            MsgBox("Error in From Receipt Date!", 0 + 0, "From Receipt Date Validation")
            Exit Sub
        End If

        t1 = CDate(C1DFromDate.Value)
        T2 = CDate(C1DToDate.Value)
        If (t1.Date > T2.Date) Then
            MsgBox("Error in Receipt Date Range!", 0 + 0, "Receipt Date Range Validation")
            Exit Sub
        End If

        '************************************************************
        '* Disabled All Button 
        '************************************************************
        Cursor.Current = Cursors.WaitCursor
        btnPreview.Enabled = False
        btnExit.Enabled = False
        btnPrint.Enabled = False

        '**********************************************
        '** START to GENERATE RECEIPT SUMMARY
        '**********************************************
        Cursor.Current = Cursors.WaitCursor
        PrintRecSum()
        Pdoc.Generate()                     ' Generate Complete 

        Dim objPrintPreviewDialog As New PreviewNew(Pdoc, "Print A/R Receipts Summary List", True)
        objPrintPreviewDialog.Show(Me)
        objPrintPreviewDialog.Dispose()

        Pdoc.Clear()
        GC.Collect()

        ' Focus comes back to this form after the preview window has been opened.
        Me.Focus()
        Cursor.Current = System.Windows.Forms.Cursors.Default

        '***********************************************
        '* Enabled All Button 
        '************************************************************
        btnPreview.Enabled = True
        btnExit.Enabled = True
        btnPrint.Enabled = True

        t1 = System.DateTime.MinValue               ' Reset date variable
        T2 = System.DateTime.MinValue               ' Reset date variable
    End Sub

    Private Sub txtCust_Code_DoubleClick(sender As Object, e As System.EventArgs) Handles txtCust_Code.DoubleClick
        '*************************************************************************
        '* @Customer CODE Text Box MyBase DoubleClick = LookUP
        '*************************************************************************
        LookCustomer()
    End Sub

    Private Sub txtCust_Code_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles txtCust_Code.KeyDown
        '*************************************************************************
        '* @Customer CODE Text Box MyBase KeyDown = LookUP
        '*************************************************************************
        If (e.KeyCode = Keys.F5) Then
            ' The key is marked handled so F5 opens the lookup without being processed further by
            ' the text box.
            e.Handled = True
            LookCustomer()
        End If
    End Sub

    ''' <summary>
    ''' An empty code is accepted with no lookup, which leaves the customer name label blank and
    ''' lets the report cover all customers.
    ''' </summary>
    Private Sub txtCust_Code_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles txtCust_Code.Validating
        '*********************************************************************************************
        '** @ MyBase Customer Code - Validating Event
        '*********************************************************************************************
        Dim xCustCode As String = txtCust_Code.Text.ToString.ToUpper.Trim

        lblCustName.ResetText()
        If (xCustCode.ToString.Length > 0) Then
            If (xCustCode.ToString.Length < 20) Then
                ' Codes shorter than 20 characters go through SysFunc.FillInSpace with length 20
                ' before the search; PrintRecSum applies the same step, so the same key form is
                ' used for lookup and filtering.
                xCustCode = SysFunc.FillInSpace(xCustCode.ToString, 20)
            End If
            ' The search uses the CUSTOMER_CUSTID index with a "CUST_ID:" key; when found, the
            ' table is left on that row, so the Company field read next belongs to that customer.
            If (SysVar.TCustomerTable.Find("CUST_ID:" & SysFunc.PrepareStr(xCustCode.ToString), "CUSTOMER_CUSTID", False, False)) Then
                lblCustName.Text = DBFOpen.GetStrData(SysVar.TCustomerTable, "Company").ToString.Trim
            Else
                MsgBox("Customer Code NOT on File.", MsgBoxStyle.Critical, "Customer Code Validation")
                txtCust_Code.Clear()
                ' Setting Cancel keeps focus in the now-empty code box after the error message.
                e.Cancel = True
            End If
        End If
        xCustCode = Nothing
    End Sub

    ''' <summary>
    ''' Builds the report into Pdoc: a page header table, one body table of receipt rows, then a
    ''' breakdown by payment type with its own total. Pdoc.Generate is left to the caller.
    ''' </summary>
    Private Sub PrintRecSum()
        '*********************************
        '*   Variables
        '*********************************
        Dim xRow As Integer = 0
        Dim xPTotal As Integer = 0
        Dim xCustCode, xCustID, xCustName As String
        xCustCode = ""
        xCustID = ""
        Dim xCustCount As Long = 0
        Dim xTotal As Double = 0

        xCustCode = txtCust_Code.Text.ToString.Trim
        If (xCustCode.ToString.Length > 0) Then
            If (xCustCode.ToString.Length < 20) Then
                xCustCode = SysFunc.FillInSpace(xCustCode.ToString, 20)
            End If
        End If

        SysVar.TPayTypeTable.ActiveIndex = "PAYTYPE_PAYTYPE"
        xPTotal = CInt(SysVar.TPayTypeTable.RowCount)
        ' With an empty payment type table the count is forced to 1, so the arrays and the
        ' breakdown loop still have one slot, which becomes a blank type with a zero total.
        If (xPTotal = 0) Then xPTotal = 1

        ' A VB array declared with (xPTotal) has upper bound xPTotal, so slots 1 to xPTotal are
        ' used and slot 0 is left unused; for example, three payment types fill slots 1, 2 and 3.
        Dim xPaytype(xPTotal) As String
        Dim xRPart(xPTotal) As Double

        ' xCustCount is reused here as the array index and later as a loop counter; it does not
        ' count customers.
        xCustCount = 1
        SysVar.TPayTypeTable.First()
        While Not SysVar.TPayTypeTable.EndOfTable
            xPaytype(xCustCount) = DBFOpen.GetStrData(SysVar.TPayTypeTable, "PayType").ToString.Trim
            xCustCount = xCustCount + 1
            SysVar.TPayTypeTable.Next()
        End While

        '******************************************
        '* Reset Temp Variable
        '******************************************
        For xCustCount = 1 To xPTotal
            xRPart(xCustCount) = 0
            ' Unfilled slots become "" so the .ToString.Trim calls in the matching loop and the
            ' breakdown rows do not fail on Nothing.
            If (xPaytype(xCustCount) Is Nothing) Then xPaytype(xCustCount) = ""
        Next xCustCount

        '****************************************************
        '*   Initialize Main Table
        '****************************************************
        Dim aTableHead As New RenderTable(Pdoc)
        Dim aTable1 As New RenderTable(Pdoc)

        '****************************************************
        '*   Declare of Page Setup and Enable Header Table
        '****************************************************
        Pdoc.PageLayout.PageSettings.Landscape = True
        Pdoc.PageLayout.PageSettings.BottomMargin = ".3in"
        Pdoc.PageLayout.PageSettings.TopMargin = ".3in"
        Pdoc.PageLayout.PageSettings.RightMargin = ".3in"
        Pdoc.PageLayout.PageSettings.LeftMargin = ".3in"
        Pdoc.Style.FontName = "Times New Roman"

        ' The company name in the heading comes from the first row of the system value table.
        SysVar.TSysValueTable.First()
        ' The header table is set as the page header, so it repeats on every page; the [PageNo]
        ' and [PageCount] tags in row 1 are filled in by the preview engine when the document is
        ' generated.
        Pdoc.PageLayout.PageHeader = aTableHead     ' Generate Table Render for the header Section
        ' With star sizing on all three columns, the header width is shared equally among them.
        aTableHead.Cols(0).SizingMode = TableSizingModeEnum.Star     ' First column is set to star sizing.
        aTableHead.Cols(1).SizingMode = TableSizingModeEnum.Star     ' Second column is set to star sizing.
        aTableHead.Cols(2).SizingMode = TableSizingModeEnum.Star     ' Third column is set to star sizing.
        aTableHead.Style.Spacing.Bottom = "2mm"

        aTableHead.Cols(0).Style.TextAlignHorz = AlignHorzEnum.Near
        aTableHead.Cols(1).Style.TextAlignHorz = AlignHorzEnum.Center
        aTableHead.Cols(2).Style.TextAlignHorz = AlignHorzEnum.Far

        ' Rows 0 and 2 span all three columns so the company name and the date range are centred
        ' across the page.
        aTableHead.Cells(0, 0).SpanCols = 3
        aTableHead.Cells(0, 0).Style.TextAlignHorz = AlignHorzEnum.Center
        aTableHead.Cells(0, 0).Text = DBFOpen.GetStrData(SysVar.TSysValueTable, "Company").ToString.Trim
        aTableHead.Cells(0, 0).Style.FontSize = 12
        aTableHead.Cells(0, 0).Style.FontBold = True
        aTableHead.Cells(0, 0).Style.FontUnderline = True

        aTableHead.Cells(1, 0).Text = "Date: " & Format(Now.Date, "MMM dd, yyyy")
        aTableHead.Cells(1, 0).Style.FontSize = 10
        aTableHead.Cells(1, 0).Style.FontBold = True

        aTableHead.Cells(1, 1).Text = "A/R Receipts Summary"
        aTableHead.Cells(1, 1).Style.FontSize = 10
        aTableHead.Cells(1, 1).Style.FontBold = True

        aTableHead.Cells(1, 2).Text = "Page: [PageNo] of  [PageCount]"
        aTableHead.Cells(1, 2).Style.FontSize = 10
        aTableHead.Cells(1, 2).Style.FontBold = True

        aTableHead.Cells(2, 0).SpanCols = 3
        aTableHead.Cells(2, 0).Style.TextAlignHorz = AlignHorzEnum.Center
        aTableHead.Cells(2, 0).Text = "From Receipt Date: " & Format(C1DFromDate.Value, "MMM dd, yyyy") & " TO: " & Format(C1DToDate.Value, "MMM dd, yyyy")
        aTableHead.Cells(2, 0).Style.FontSize = 10
        aTableHead.Cells(2, 0).Style.FontBold = True

        xRow = 0
        ' Row 0 of the body table is marked as a page header group, so the column titles repeat at
        ' the top of every page.
        aTable1.RowGroups(0, 1).PageHeader = True
        aTable1.Cells(0, 0).Text = "Customer Code"
        aTable1.Cells(0, 1).Text = "Customer Name"
        aTable1.Cells(0, 2).Text = "Rec. Date"
        aTable1.Cells(0, 3).Text = "Payment Type"
        aTable1.Cells(0, 4).Text = "Cheq. Date"
        aTable1.Cells(0, 5).Text = "Cheque #"
        aTable1.Cells(0, 6).Text = "Amount"

        aTable1.Rows(0).Style.Font = New Font("TIMES NEW ROMAN", 9, FontStyle.Bold)
        aTable1.Rows(0).Style.TextAlignVert = AlignVertEnum.Center
        aTable1.Rows(0).Style.TextAlignHorz = AlignHorzEnum.Center
        aTable1.Rows(0).Style.BackColor = Color.FromArgb(225, 225, 225)

        aTable1.Cols(0).Width = 1.5
        aTable1.Cols(1).Width = 3.1
        aTable1.Cols(2).Width = 0.9
        aTable1.Cols(3).Width = 1.6
        aTable1.Cols(4).Width = 0.9
        aTable1.Cols(5).Width = 1.5
        aTable1.Cols(6).Width = 1.1
        aTable1.Cols(6).Style.TextAlignHorz = AlignHorzEnum.Far

        ' Data rows start at 1 because row 0 holds the column titles; xTotal collects the grand
        ' total of all listed receipts.
        xRow = 1
        xCustCount = 0
        xCustName = ""
        xTotal = 0

        lblMsg.Visible = True
        lblMsg.Text = "Processing A/R Receipts List..."
        lblMsg.Refresh()

        Dim xToDate, xFromDate As Date
        xToDate = CDate(C1DToDate.Value)
        xFromDate = CDate(C1DFromDate.Value)

        ' The filter is set while the transaction date index is active; the index then changes to
        ' CASH_CUSTID, so the filtered rows are read in customer ID order. The lower bound is
        ' built with RetDBDateFormat and the upper bound with RetDBDateFormatTime.
        SysVar.TCashTable.ActiveIndex = "CASH_TRANSDATE"
        If (xCustCode.ToString.Trim.Length > 0) Then
            SysVar.TCashTable.SetFilter("(TRANSDATE >= '" & SysFunc.RetDBDateFormat(xFromDate.Date) & "' AND TRANSDATE <= '" & SysFunc.RetDBDateFormatTime(xToDate.Date) & "') AND CUST_ID = " & SysFunc.PrepareStr(xCustCode.ToString), True)
        Else
            SysVar.TCashTable.SetFilter("TRANSDATE >= '" & SysFunc.RetDBDateFormat(xFromDate.Date) & "' AND TRANSDATE <= '" & SysFunc.RetDBDateFormatTime(xToDate.Date) & "'", True)
        End If

        SysVar.TCashTable.ActiveIndex = "CASH_CUSTID"
        SysVar.TCashTable.First()
        While Not SysVar.TCashTable.EndOfTable
            ' Receipts with a customer ID take the name from SysFunc.GetCustomerName; receipts
            ' with a blank ID fall back to the CustName stored on the cash row itself.
            xCustID = DBFOpen.GetStrData(SysVar.TCashTable, "Cust_Id").ToString
            If (xCustID.ToString.Trim.Length > 0) Then
                xCustName = SysFunc.GetCustomerName(xCustID.ToString)
            Else
                xCustName = DBFOpen.GetStrData(SysVar.TCashTable, "CustName").ToString.Trim
            End If

            lblMsg.Text = "Processing A/R Receipts List for: " & xCustName.ToString
            lblMsg.Refresh()

            aTable1.Cells(xRow, 0).Text = DBFOpen.GetStrData(SysVar.TCashTable, "Cust_Id").ToString.Trim
            aTable1.Cells(xRow, 1).Text = xCustName.ToString.Trim
            ' A null receipt or cheque date is shown as a single space rather than a formatted
            ' date.
            If (SysVar.TCashTable.Get("TransDate").IsNull) Then
                aTable1.Cells(xRow, 2).Text = " "
            Else
                aTable1.Cells(xRow, 2).Text = Format(SysVar.TCashTable.Get("TransDate").Value, "MMM dd, yyyy")
            End If
            aTable1.Cells(xRow, 3).Text = DBFOpen.GetStrData(SysVar.TCashTable, "PayType").ToString.Trim
            If (SysVar.TCashTable.Get("CheqDate").IsNull) Then
                aTable1.Cells(xRow, 4).Text = " "
            Else
                aTable1.Cells(xRow, 4).Text = Format(SysVar.TCashTable.Get("CheqDate").Value, "MMM dd, yyyy")
            End If
            aTable1.Cells(xRow, 5).Text = DBFOpen.GetStrData(SysVar.TCashTable, "CheqNo").ToString.Trim
            ' The amount format adds a dollar sign, thousands separators and two decimals; for
            ' example, 1234.5 becomes $1,234.50.
            aTable1.Cells(xRow, 6).Text = Format(DBFOpen.GetDoubleData(SysVar.TCashTable, "Amount"), "$###,###,##0.00")

            aTable1.Rows(xRow).Style.Font = New Font("TIMES NEW ROMAN", 9, FontStyle.Regular)

            ' A non-empty Notes field adds an extra row under the receipt, starting at column 2
            ' and spanning the five columns up to Amount. xRow is advanced so the next receipt
            ' lands below the note.
            If (DBFOpen.GetStrData(SysVar.TCashTable, "Notes").ToString.Trim.Length > 0) Then
                xRow = xRow + 1
                aTable1.Cells(xRow, 2).SpanCols = 5
                aTable1.Cells(xRow, 2).Text = DBFOpen.GetStrData(SysVar.TCashTable, "Notes").ToString.Trim
                aTable1.Rows(xRow).Style.Font = New Font("TIMES NEW ROMAN", 9, FontStyle.Regular)
            End If

            '******************************************
            '* Calculate Customer Part
            '******************************************
            xTotal = xTotal + CDbl(DBFOpen.GetStrData(SysVar.TCashTable, "Amount"))
            xTotal = System.Math.Round(xTotal, 2)

            ' A receipt is added to the first payment type whose trimmed name matches its own. A
            ' receipt whose type matches none is counted in the grand total but in no breakdown
            ' row, so the two TOTAL RECEIPT lines can differ.
            For xCustCount = 1 To xPTotal
                If (xPaytype(xCustCount).ToString.Trim = DBFOpen.GetStrData(SysVar.TCashTable, "PayType").ToString.Trim) Then
                    xRPart(xCustCount) = xRPart(xCustCount) + DBFOpen.GetDoubleData(SysVar.TCashTable, "Amount")
                    xRPart(xCustCount) = System.Math.Round(xRPart(xCustCount), 2)
                    Exit For
                End If
            Next

            xRow = xRow + 1
            SysVar.TCashTable.Next()
        End While

        ' After the loop, xRow points at an unused row; spanning it across all seven columns gives
        ' a blank separator line above the total.
        aTable1.Cells(xRow, 0).SpanCols = 7
        xRow = xRow + 1
        aTable1.Cells(xRow, 0).Text = " TOTAL RECEIPT:"
        aTable1.Cells(xRow, 6).Text = Format(xTotal, "$###,###,##0.00")
        aTable1.Rows(xRow).Style.Font = New Font("TIMES NEW ROMAN", 9, FontStyle.Bold)

        ' These two shaded empty rows separate the receipt list from the payment breakdown.
        xRow = xRow + 1
        aTable1.Rows(xRow).Style.BackColor = Color.FromArgb(225, 225, 225)

        xRow = xRow + 1
        aTable1.Rows(xRow).Style.BackColor = Color.FromArgb(225, 225, 225)

        xRow = xRow + 1
        aTable1.Cells(xRow, 0).SpanCols = 7
        aTable1.Cells(xRow, 0).Text = "PAYMENT BREAKDOWN"
        aTable1.Rows(xRow).Style.Font = New Font("TIMES NEW ROMAN", 9, FontStyle.Bold)

        xRow = xRow + 1
        ' xTotal is reset so the second TOTAL RECEIPT line is the sum of the per-type amounts
        ' rather than a copy of the first total.
        xTotal = 0

        '******************************************
        '* Period Part Total
        '******************************************
        For xCustCount = 1 To xPTotal
            ' Each breakdown row merges columns 0 to 2 and 4 to 5, leaving the type name under
            ' Payment Type and its amount under Amount.
            aTable1.Cells(xRow, 0).SpanCols = 3
            aTable1.Cells(xRow, 3).Text = xPaytype(xCustCount).ToString.Trim
            aTable1.Cells(xRow, 4).SpanCols = 2
            aTable1.Cells(xRow, 6).Text = Format(xRPart(xCustCount), "$###,###,##0.00")

            aTable1.Rows(xRow).Style.Font = New Font("TIMES NEW ROMAN", 9, FontStyle.Bold)

            xRow = xRow + 1
            xTotal = xTotal + xRPart(xCustCount)
            xTotal = System.Math.Round(xTotal, 2)
        Next

        aTable1.Cells(xRow, 0).SpanCols = 7
        xRow = xRow + 1
        aTable1.Cells(xRow, 3).Text = " TOTAL RECEIPT:"
        aTable1.Cells(xRow, 6).Text = Format(xTotal, "$###,###,##0.00")
        aTable1.Rows(xRow).Style.Font = New Font("TIMES NEW ROMAN", 9, FontStyle.Bold)
        xRow = xRow + 1
        '******************************************
        '* End of Process
        '******************************************
        aTable1.CellStyle.FontSize = 9
        aTable1.CellStyle.Padding.All = "1mm"
        aTable1.Style.Borders.All = New LineDef("1pt", Color.Black)
        aTable1.Style.GridLines.All = New LineDef("1pt", Color.Black)
        aTable1.Style.GridLines.Horz = New LineDef("1pt", Color.Black)
        aTable1.Style.GridLines.Vert = New LineDef("1pt", Color.Black)

        ' The body table is appended to Pdoc; the page header was attached earlier through
        ' PageLayout.
        Pdoc.Body.Children.Add(aTable1)  ' Add Render Body Rendertable on the document.
        '******************************************
        '* End of Process
        '******************************************
        aTable1 = Nothing               ' Release Table Memory
        aTableHead = Nothing               ' Release Table Memory
        '******************************************************
        '* Release Main Table RAM
        '******************************************************
        xRow = 0
        xPTotal = 0
        xCustCode = Nothing
        xCustID = Nothing
        xCustName = Nothing
        xCustCount = 0
        xTotal = 0
        xPaytype = Nothing
        xRPart = Nothing
        xToDate = Nothing
        xFromDate = Nothing
        '************************************************************
        '*   Reset Variables
        '************************************************************
        lblMsg.Visible = False
        '******************************************
        '* Reset Data Set
        '******************************************
        SysVar.TCashTable.ResetFilter()
        SysVar.TCashTable.First()
        GC.Collect()
    End Sub
End Class
