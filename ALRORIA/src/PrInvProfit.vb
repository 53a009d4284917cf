' Builds an invoice cost/profit report over a date range, optionally for one customer, and either
' previews it or sends it toward printing. Both button handlers check the two dates, lock the
' buttons, call PrintCostProfitList to fill the form's shared Pdoc, generate it, hand it to
' PreviewNew, and then clear Pdoc for the next run. PrintCostProfitList filters the invoice table
' and walks consecutive invoices that share a customer code. For each invoice it sums part costs,
' employee hours and sublet lines from the related tables, then writes detail rows, customer
' totals and grand totals. RetPerProfit turns a difference and its base into the ratio shown in
' every percent column. The customer code box is checked against the customer table and can be
' filled from the LookCust dialog through the shared SysVar.iStrData.
Imports System.ComponentModel
Imports C1.C1Preview
Imports C1.Win.C1Preview

Public Class PrInvProfit


    ''' <summary>
    ''' Seeds the shared SysVar.iStrData with a single space before opening LookCust; the text box
    ''' is overwritten only when the dialog returns OK, so cancelling keeps whatever code was
    ''' already typed.
    ''' </summary>
    Private Sub LookCustomer()

        'holds value to return to Text Box
        SysVar.iStrData = " "

        Dim nLookUp As New LookCust(txtCust_Code.Text.ToString(), "CUSTID")

        If nLookUp.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            ' The code chosen in the dialog is read back from SysVar.iStrData rather than from the
            ' dialog object, which is disposed right after.
            txtCust_Code.Text = SysVar.iStrData.ToString()
        End If
        nLookUp.Dispose()

    End Sub

    ''' <summary>
    ''' Pdoc is reused by every preview and print run, so it is disposed only here when the form
    ''' closes.
    ''' </summary>
    Private Sub PrInvProfit_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        Pdoc.Dispose()
        GC.Collect()
    End Sub

    ''' <summary>
    ''' Turns Enter into a Tab keystroke so Enter moves focus to the next control; Handled keeps the
    ''' Enter itself from being processed further.
    ''' </summary>
    Private Sub PrInvProfit_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SendKeys.Send("{Tab}")
        End If
    End Sub

    ''' <summary>
    ''' Sets tooltips and the default report range; nothing here touches Pdoc or the data tables.
    ''' </summary>
    Private Sub PrInvProfit_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ToolTip.SetToolTip(btnExit, "Close and Exit Print Invoice Cost/Profit List")
        ToolTip.SetToolTip(btnPrint, "Print Invoice Cost/Profit List directly to Printer")
        ToolTip.SetToolTip(btnPreview, "Preview Invoice Cost/Profit List")

        ToolTip.SetToolTip(C1DFromDate, "Print From Invoice Date")
        ToolTip.SetToolTip(C1DToDate, "Print To Invoice Date")
        ToolTip.SetToolTip(ChkBadDebt, "Include Invoices Marked as Bad Debt")
        ToolTip.SetToolTip(txtCust_Code, "Enter Customer Code - Press F5 or Double Click to Search / Browse Customer File")

        txtCust_Code.Clear()
        txtCust_Code.CharacterCasing = CharacterCasing.Upper

        ' The default range runs from 30 days before today to today, taking the date part only so
        ' both ends start at midnight.
        C1DFromDate.Value = DateAdd(DateInterval.Day, -30, Now.Date)
        C1DToDate.Value = Now.Date

        Cursor.Current = Cursors.Default


    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Needs both date pickers to hold a value and From not later than To, compared on date parts
    ''' only, so the same day picked with different times still passes.
    ''' </summary>
    Private Sub btnPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPreview.Click

        Dim uFromQDate As Date
        Dim uToQDate As Date

        'Invoice Date Validation
        'checks To Invoice Date entry
        If C1DToDate.ValueIsDbNull Then
            MsgBox("Error in To Invoice Date!", MsgBoxStyle.OkOnly, "TO Invoice Date Validation")
            Exit Sub
        End If
        If C1DFromDate.ValueIsDbNull Then
            MsgBox("Error in From Invoice Date!", MsgBoxStyle.OkOnly, "From Invoice Date Validation")
            Exit Sub
        End If

        uFromQDate = C1DFromDate.Value
        uToQDate = C1DToDate.Value

        'Checks From Data range before To Date Range
        If uFromQDate.Date > uToQDate.Date Then
            MsgBox("Error in Invoice Date Range!", MsgBoxStyle.OkOnly, "Invoice Date Range Validation")
            Exit Sub
        End If

        'shows hour glass - Change Cursor
        Cursor.Current = Cursors.WaitCursor

        ' All three buttons stay disabled while the shared Pdoc is being built, so a second click
        ' cannot start another build on the same document.
        btnPreview.Enabled = False
        btnExit.Enabled = False
        btnPrint.Enabled = False


        PrintCostProfitList()

        ' Generate must run after PrintCostProfitList, which only adds layout and content;
        ' generating lays out the pages so the header's page number tags can be filled.
        Pdoc.Generate()

        Dim pvNew As New PreviewNew(Pdoc, "Invoice Cost/Profit List", False)

        ' The preview is modal, so the Pdoc.Clear below runs only after the user closes the
        ' preview window.
        pvNew.ShowDialog(Me)
        pvNew.Dispose()

        'clear document
        Pdoc.Clear()

        ' Clearing Pdoc matters because PrintCostProfitList adds a new table to the body on every
        ' call; without it the next run would show the old table as well.
        GC.Collect()

        btnPreview.Enabled = True
        btnExit.Enabled = True
        btnPrint.Enabled = True

        'Change Cursor
        Cursor.Current = Cursors.Default

        uFromQDate = Nothing
        uToQDate = Nothing


    End Sub

    ''' <summary>
    ''' Uses the same checks and build sequence as btnPreview_Click; it differs in passing True to
    ''' PreviewNew and opening the window with Show instead of ShowDialog.
    ''' </summary>
    Private Sub btnPrint_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPrint.Click

        Dim uFromQDate As Date
        Dim uToQDate As Date

        'Invoice Date Validation
        'checks To Invoice Date entry
        If C1DToDate.ValueIsDbNull Then
            MsgBox("Error in To Invoice Date!", MsgBoxStyle.OkOnly, "TO Invoice Date Validation")
            Exit Sub
        End If
        If C1DFromDate.ValueIsDbNull Then
            MsgBox("Error in From Invoice Date!", MsgBoxStyle.OkOnly, "From Invoice Date Validation")
            Exit Sub
        End If

        uFromQDate = C1DFromDate.Value
        uToQDate = C1DToDate.Value

        'Checks From Data range before To Date Range
        If uFromQDate.Date > uToQDate.Date Then
            MsgBox("Error in Invoice Date Range!", MsgBoxStyle.OkOnly, "Invoice Date Range Validation")
            Exit Sub
        End If

        'shows hour glass - Change Cursor
        Cursor.Current = Cursors.WaitCursor

        btnPreview.Enabled = False
        btnExit.Enabled = False
        btnPrint.Enabled = False


        'shows hour glass - Change Cursor
        Cursor.Current = Cursors.WaitCursor


        PrintCostProfitList()

        Pdoc.Generate()

        Dim pvNew As New PreviewNew(Pdoc, "Invoice Cost/Profit List", True)


        pvNew.Show(Me)
        pvNew.Dispose()

        'clear document
        Pdoc.Clear()

        GC.Collect()

        ' Returns focus to this form after the print window has been shown.
        Me.Focus()

        'Change Cursor
        Cursor.Current = Cursors.Default

        btnPreview.Enabled = True
        btnExit.Enabled = True
        btnPrint.Enabled = True

        uFromQDate = Nothing
        uToQDate = Nothing


    End Sub

    ''' <summary>
    ''' Double-clicking the customer code box opens the same lookup as F5.
    ''' </summary>
    Private Sub txtCust_Code_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCust_Code.DoubleClick
        LookCustomer()
    End Sub

    ''' <summary>
    ''' F5 opens the customer lookup; Handled stops the key from reaching the text box.
    ''' </summary>
    Private Sub txtCust_Code_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCust_Code.KeyDown

        If e.KeyCode = Keys.F5 Then
            e.Handled = True
            LookCustomer()
        End If

    End Sub

    ''' <summary>
    ''' An empty code is allowed and leaves the name label blank, which later means all customers.
    ''' An unknown code clears the box and cancels validation, so focus stays in the field until a
    ''' valid code or an empty one is entered.
    ''' </summary>
    Private Sub txtCust_Code_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtCust_Code.Validating

        Dim uCode As String

        uCode = txtCust_Code.Text.ToString.ToUpper.Trim

        lblCustName.ResetText()

        If uCode.ToString.Length > 0 Then

            ' Codes shorter than 20 characters go through SysFunc.FillInSpace with width 20 before
            ' the key search, the same width PrintCostProfitList uses for its filter, so both
            ' search on the same form of the code.
            If uCode.ToString.Length < 20 Then
                uCode = SysFunc.FillInSpace(uCode.ToString, 20)
            End If
            ' Searches the CUSTOMER_CUSTID index, and on a hit shows that customer's Company name
            ' beside the code.
            If SysVar.TCustomerTable.Find("CUST_ID:" & SysFunc.PrepareStr(uCode.ToString), "CUSTOMER_CUSTID", False, False) Then
                lblCustName.Text = DBFOpen.GetStrData(SysVar.TCustomerTable, "Company").ToString.Trim
            Else
                MsgBox("Customer Code NOT on File.", MsgBoxStyle.Critical, "Customer Code Validation")
                txtCust_Code.Clear()
                e.Cancel = True
            End If
        End If
        uCode = Nothing

    End Sub

    ''' <summary>
    ''' Fills the detail table: a shaded name row per customer, one row per counted invoice, a
    ''' customer totals row, and finally a grand totals row. It reads and moves the shared invoice,
    ''' part, employee-hours and sublet table cursors, and leaves the invoice table unfiltered when
    ''' it returns.
    ''' </summary>
    Private Sub PrintCostProfitList()

        Dim uPageRow As Integer = 0 'Holds Page Row Logic
        Dim uCompany As String = "" 'Holds Company Name
        Dim uCust_ID As String = ""
        Dim uCustCode As String = ""
        ' Both arrays use slots 1 to 10 and leave slot 0 unused: 1 parts sales, 2 parts cost, 3
        ' parts diff, 4 labour sales, 5 labour cost, 6 sublet, 7 labour diff, 8 invoice amount, 9
        ' invoice cost, 10 invoice diff.
        Dim uCustTotal(10) As Double
        Dim uGndTotal(10) As Double

        uCust_ID = txtCust_Code.Text.ToString.Trim
        ' Same width-20 treatment as txtCust_Code_Validating; an empty code stays empty and
        ' selects all customers.
        If uCust_ID.ToString.Length > 0 AndAlso uCust_ID.ToString.Length < 20 Then
            uCust_ID = SysFunc.FillInSpace(uCust_ID.ToString, 20)
        End If

        'Document Proper
        Dim pRTableH As New RenderTable(Pdoc) 'Header Render Table
        Dim pRTable As New RenderTable(Pdoc) 'Detail Row Render Table

        'Landscape Mode
        Pdoc.PageLayout.PageSettings.Landscape = True

        '.3 inch margins
        Pdoc.PageLayout.PageSettings.BottomMargin = ".3in"
        Pdoc.PageLayout.PageSettings.TopMargin = ".3in"
        Pdoc.PageLayout.PageSettings.RightMargin = ".3in"
        Pdoc.PageLayout.PageSettings.LeftMargin = ".3in"

        'Set default Font properties
        Pdoc.Style.FontName = "Times New Roman"

        ' Moves to the first system value record so the Company read for the page header comes
        ' from it.
        SysVar.TSysValueTable.First()

        ' The header table is the page header, so the company line, date, title, page count and
        ' date range repeat on every page.
        Pdoc.PageLayout.PageHeader = pRTableH

        'Format Values
        pRTableH.Cols(0).SizingMode = TableSizingModeEnum.Auto
        pRTableH.Cols(1).SizingMode = TableSizingModeEnum.Auto
        pRTableH.Cols(2).SizingMode = TableSizingModeEnum.Auto

        'Header
        pRTableH.Style.Spacing.Bottom = "2mm"
        pRTableH.Cols(0).Style.TextAlignHorz = AlignHorzEnum.Left
        pRTableH.Cols(1).Style.TextAlignHorz = AlignHorzEnum.Center
        pRTableH.Cols(2).Style.TextAlignHorz = AlignHorzEnum.Right

        ' Row 0 spans all three header columns so the company name can be centred across the page.
        pRTableH.Cells(0, 0).SpanCols = 3

        pRTableH.Cells(0, 0).Style.TextAlignHorz = AlignHorzEnum.Center
        pRTableH.Cells(0, 0).Text = DBFOpen.GetStrData(SysVar.TSysValueTable, "Company").ToString.Trim
        pRTableH.Cells(0, 0).Style.FontSize = 12
        pRTableH.Cells(0, 0).Style.FontBold = True
        pRTableH.Cells(0, 0).Style.FontUnderline = True

        'Dates
        pRTableH.Cells(1, 0).Text = "Date: " & Format(Now.Date, "MMM dd, yyyy")
        pRTableH.Cells(1, 0).Style.FontSize = 10
        pRTableH.Cells(1, 0).Style.FontBold = True

        pRTableH.Cells(1, 1).Text = "INVOICE COST/PROFIT LIST"
        pRTableH.Cells(1, 1).Style.FontSize = 10
        pRTableH.Cells(1, 1).Style.FontBold = True

        ' [PageNo] and [PageCount] are tags the preview library fills in per page when the
        ' document is generated.
        pRTableH.Cells(1, 2).Text = "Page: [PageNo] of  [PageCount]"
        pRTableH.Cells(1, 2).Style.FontSize = 10
        pRTableH.Cells(1, 2).Style.FontBold = True

        pRTableH.Cells(2, 0).SpanCols = 3
        pRTableH.Cells(2, 0).Style.TextAlignHorz = AlignHorzEnum.Center
        pRTableH.Cells(2, 0).Text = "From Invoice Date: " & Format(C1DFromDate.Value, "MMM dd, yyyy") & " TO: " & Format(C1DToDate.Value, "MMM dd, yyyy")
        pRTableH.Cells(2, 0).Style.FontSize = 10
        pRTableH.Cells(2, 0).Style.FontBold = True


        uPageRow = 0
        '--------------------------------------------------------------------------------
        'Customize the main table
        pRTable.RowGroups(0, 1).PageHeader = True

        pRTable.Cells(0, 0).Text = "INV. DATE"
        pRTable.Cells(0, 1).Text = "INVOICE"
        pRTable.Cells(0, 2).Text = "PARTS SALES"
        pRTable.Cells(0, 3).Text = "PARTS COST"
        pRTable.Cells(0, 4).Text = "DIFF"
        pRTable.Cells(0, 5).Text = "%"
        ' SysFunc.RetIsItUS picks the LABOR or LABOUR spelling for both labour column headings.
        pRTable.Cells(0, 6).Text = IIf(SysFunc.RetIsItUS, "LABOR", "LABOUR") & " SALES"
        pRTable.Cells(0, 7).Text = IIf(SysFunc.RetIsItUS, "LABOR", "LABOUR") & " COST"
        pRTable.Cells(0, 8).Text = "SUBLET"
        pRTable.Cells(0, 9).Text = "DIFF"
        pRTable.Cells(0, 10).Text = "%"
        pRTable.Cells(0, 11).Text = "INVOICE AMT"
        pRTable.Cells(0, 12).Text = "INVOICE COST"
        pRTable.Cells(0, 13).Text = "DIFF"
        pRTable.Cells(0, 14).Text = "%"

        'font for header
        pRTable.Rows(0).Style.Font = New Font("TIMES NEW ROMAN", 7, FontStyle.Bold)
        pRTable.Rows(0).Style.TextAlignVert = AlignVertEnum.Center
        pRTable.Rows(0).Style.TextAlignHorz = AlignHorzEnum.Center
        pRTable.Rows(0).Style.BackColor = Color.FromArgb(225, 225, 225)

        ' The fifteen column widths add up to 10.5 in the document's default unit.
        pRTable.Cols(0).Width = 0.8
        pRTable.Cols(1).Width = 0.7
        pRTable.Cols(2).Width = 0.8
        pRTable.Cols(3).Width = 0.7
        pRTable.Cols(4).Width = 0.7
        pRTable.Cols(5).Width = 0.5
        pRTable.Cols(6).Width = 0.8
        pRTable.Cols(7).Width = 0.7
        pRTable.Cols(8).Width = 0.7
        pRTable.Cols(9).Width = 0.7
        pRTable.Cols(10).Width = 0.5
        pRTable.Cols(11).Width = 0.8
        pRTable.Cols(12).Width = 0.8
        pRTable.Cols(13).Width = 0.8
        pRTable.Cols(14).Width = 0.5

        pRTable.Cols(2).Style.TextAlignHorz = AlignHorzEnum.Right
        pRTable.Cols(3).Style.TextAlignHorz = AlignHorzEnum.Right
        pRTable.Cols(4).Style.TextAlignHorz = AlignHorzEnum.Right
        pRTable.Cols(5).Style.TextAlignHorz = AlignHorzEnum.Right
        pRTable.Cols(6).Style.TextAlignHorz = AlignHorzEnum.Right
        pRTable.Cols(7).Style.TextAlignHorz = AlignHorzEnum.Right
        pRTable.Cols(8).Style.TextAlignHorz = AlignHorzEnum.Right
        pRTable.Cols(9).Style.TextAlignHorz = AlignHorzEnum.Right
        pRTable.Cols(10).Style.TextAlignHorz = AlignHorzEnum.Right
        pRTable.Cols(11).Style.TextAlignHorz = AlignHorzEnum.Right
        pRTable.Cols(12).Style.TextAlignHorz = AlignHorzEnum.Right
        pRTable.Cols(13).Style.TextAlignHorz = AlignHorzEnum.Right
        pRTable.Cols(14).Style.TextAlignHorz = AlignHorzEnum.Right
        '**************************************************************************************************************

        Dim uFromQDate As Date
        Dim uToQDate As Date
        Dim uInvoice As Long = 0
        Dim iCtr As Long
        Dim uNoInvoice As Boolean = False
        Dim uWrite As Boolean = False
        Dim uCostPart As Double = 0.0
        Dim uCostEmp As Double = 0.0
        Dim uPercProfit As Double = 0.0
        Dim uTotalArea As Double = 0.0
        Dim uTotalSub As Double = 0.0
        Dim uTotalAreaCost As Double = 0.0

        ' Row 0 holds the column headings, so written rows start at 1; uPageRow is the next free
        ' row for the rest of the method.
        uPageRow = 1

        For iCtr = 1 To 10
            uGndTotal(iCtr) = 0.0
        Next iCtr

        lblMsg.Visible = True
        lblMsg.Text = "Processing Invoice List..."
        lblMsg.Refresh()

        'Date Range
        uToQDate = C1DToDate.Value
        uFromQDate = C1DFromDate.Value

        ' Filters the invoices to the date range, adding a CUST_ID clause only when a customer
        ' code was entered; the From date and the To date go through different SysFunc formatting
        ' functions.
        SysVar.TInvoiceTable.ActiveIndex = "INVOICE_CUSTINV"

        If uCust_ID.ToString.Trim.Length > 0 Then
            SysVar.TInvoiceTable.SetFilter("(INVDATE >= '" & SysFunc.RetDBDateFormat(uFromQDate.Date) & "' AND INVDATE <= '" & SysFunc.RetDBDateFormatTime(uToQDate.Date) & "') AND CUST_ID = " & SysFunc.PrepareStr(uCust_ID.ToString), True)

        Else
            SysVar.TInvoiceTable.SetFilter("INVDATE >= '" & SysFunc.RetDBDateFormat(uFromQDate.Date) & "' AND INVDATE <= '" & SysFunc.RetDBDateFormatTime(uToQDate.Date) & "'", True)
        End If

        ' The index is set again after the filter, and First positions on the first invoice that
        ' passes it.
        SysVar.TInvoiceTable.ActiveIndex = "INVOICE_CUSTINV"
        SysVar.TInvoiceTable.First()

        ' Each pass of the outer loop handles one customer group; the inner loop stops on the
        ' first invoice with another Cust_Id without skipping it, so that invoice starts the next
        ' group.
        Do While Not SysVar.TInvoiceTable.EndOfTable

            For iCtr = 1 To 10
                uCustTotal(iCtr) = 0.0
            Next iCtr

            uNoInvoice = False

            uCustCode = DBFOpen.GetStrData(SysVar.TInvoiceTable, "Cust_Id").ToString

            ' This grouping relies on the INVOICE_CUSTINV order keeping each customer's invoices
            ' next to each other; a customer whose invoices were split apart would get more than
            ' one block.
            Do While DBFOpen.GetStrData(SysVar.TInvoiceTable, "Cust_Id").ToString = uCustCode.ToString And Not SysVar.TInvoiceTable.EndOfTable

                uWrite = True

                ' Bad-debt invoices are skipped unless ChkBadDebt is ticked, and void invoices are
                ' always skipped; the cursor still advances past skipped rows.
                If ChkBadDebt.Checked Then
                Else
                    If DBFOpen.GetBooleanData(SysVar.TInvoiceTable, "BadDebt") Then
                        uWrite = False
                    End If
                End If

                If DBFOpen.GetBooleanData(SysVar.TInvoiceTable, "Void") Then
                    uWrite = False
                End If

                If uWrite Then

                    uInvoice = DBFOpen.GetInt64Data(SysVar.TInvoiceTable, "Invoice")

                    ' uNoInvoice is False until the first counted invoice of the group, so the
                    ' name row is written only then; a customer whose invoices are all skipped
                    ' gets no name row and no totals.
                    If uNoInvoice Then
                    Else
                        uNoInvoice = True

                        lblMsg.Text = "Processing Customer: " & uCustCode.ToString.Trim
                        lblMsg.Refresh()

                        pRTable.Cells(uPageRow, 0).Style.Font = New Font("TIMES NEW ROMAN", 9, FontStyle.Bold)
                        pRTable.Rows(uPageRow).Style.BackColor = Color.FromArgb(225, 225, 225)
                        pRTable.Cells(uPageRow, 0).SpanCols = 11

                        uCompany = ""
                        ' The name row shows the company name followed by the code; if the
                        ' customer is not found the row stays blank.
                        If SysVar.TCustomerTable.Find("CUST_ID:" & SysFunc.PrepareStr(uCustCode.ToString), "CUSTOMER_CUSTID", False, False) Then
                            uCompany = DBFOpen.GetStrData(SysVar.TCustomerTable, "Company").ToString.Trim & "  " & uCustCode.ToString.Trim
                        End If

                        pRTable.Cells(uPageRow, 0).Text = uCompany.ToString

                        uPageRow += 1

                    End If

                    If SysVar.TInvoiceTable.Get("InvDate").IsNull Then
                        pRTable.Cells(uPageRow, 0).Text = " "
                    Else
                        pRTable.Cells(uPageRow, 0).Text = Format(SysVar.TInvoiceTable.Get("InvDate").Value, "MMM dd, yyyy")
                    End If
                    pRTable.Cells(uPageRow, 1).Text = uInvoice
                    pRTable.Cells(uPageRow, 2).Text = Format(DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "Parts"), "$###,###,##0.00")
                    uCustTotal(1) += DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "Parts")

                    ' Parts sales is kept in uTotalAreaCost as the base for the parts percent,
                    ' while uPercProfit collects the parts cost.
                    uTotalArea = DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "Parts")
                    uTotalAreaCost = uTotalArea
                    uPercProfit = 0.0

                    SysVar.TInvPartTable.ActiveIndex = "INVPART_INVOICE"
                    ' Each part line adds Cost times Qty for as long as the INVOICE field matches
                    ' the current invoice; an invoice with no part lines gets a parts cost of 0.
                    If SysVar.TInvPartTable.Find("INVOICE:" & uInvoice, "INVPART_INVOICE", False, False) Then
                        Do While DBFOpen.GetInt64Data(SysVar.TInvPartTable, "INVOICE") = uInvoice And Not SysVar.TInvPartTable.EndOfTable
                            uCostPart = DBFOpen.GetDoubleData(SysVar.TInvPartTable, "Cost") * DBFOpen.GetInt64Data(SysVar.TInvPartTable, "Qty")
                            uPercProfit += uCostPart
                            SysVar.TInvPartTable.Next()
                        Loop
                    End If
                    uCustTotal(2) += uPercProfit
                    pRTable.Cells(uPageRow, 3).Text = Format(uPercProfit, "$###,###,##0.00")

                    ' Parts diff is sales minus cost, and the percent is diff over sales: Parts
                    ' 200 with part cost 150 gives diff 50 and RetPerProfit(50, 200) = 0.25, shown
                    ' as 25.00%.
                    uTotalArea -= uPercProfit
                    uCustTotal(3) += uTotalArea
                    pRTable.Cells(uPageRow, 4).Text = Format(uTotalArea, "$###,###,##0.00")
                    uTotalArea = RetPerProfit(uTotalArea, uTotalAreaCost)
                    ' A negative ratio is written with the pattern wrapped in parentheses; zero
                    ' and positive values use the plain pattern.
                    If uTotalArea < 0 Then
                        pRTable.Cells(uPageRow, 5).Text = Format(uTotalArea, "(#,##0.00%)")
                    Else
                        pRTable.Cells(uPageRow, 5).Text = Format(uTotalArea, "#,##0.00%")
                    End If

                    pRTable.Cells(uPageRow, 6).Text = Format(DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "Labour"), "$###,###,##0.00")
                    ' From here uTotalAreaCost holds labour sales, which is the base for the
                    ' labour percent.
                    uTotalAreaCost = DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "Labour")
                    uTotalArea = uTotalAreaCost
                    uCustTotal(4) += uTotalArea

                    uCostEmp = 0.0
                    SysVar.TEmpHoursTable.ActiveIndex = "EMPHOURS_INVOICE"
                    ' Employee hour rows for this invoice are added up through their TOTAL field
                    ' to give the labour cost.
                    If SysVar.TEmpHoursTable.Find("INVOICE:" & uInvoice, "EMPHOURS_INVOICE", True, False) Then
                        Do While DBFOpen.GetInt64Data(SysVar.TEmpHoursTable, "INVOICE") = uInvoice And Not SysVar.TEmpHoursTable.EndOfTable
                            uCostEmp += DBFOpen.GetDoubleData(SysVar.TEmpHoursTable, "TOTAL")
                            SysVar.TEmpHoursTable.Next()
                        Loop
                    End If
                    uCustTotal(5) += uCostEmp
                    pRTable.Cells(uPageRow, 7).Text = Format(uCostEmp, "$###,###,##0.00")

                    uTotalSub = 0.0
                    SysVar.TSubLetTable.ActiveIndex = "SUBLET_INVOICE"
                    ' Sublet rows for this invoice are added up through SUBTOTAL; sublet is later
                    ' taken off labour, not parts.
                    If SysVar.TSubLetTable.Find("INVOICE:" & uInvoice, "SUBLET_INVOICE", False, False) Then
                        Do While DBFOpen.GetInt64Data(SysVar.TSubLetTable, "INVOICE") = uInvoice And Not SysVar.TSubLetTable.EndOfTable
                            uTotalSub += DBFOpen.GetDoubleData(SysVar.TSubLetTable, "SUBTOTAL")
                            SysVar.TSubLetTable.Next()
                        Loop
                    End If
                    uCustTotal(6) += uTotalSub
                    pRTable.Cells(uPageRow, 8).Text = Format(uTotalSub, "$###,###,##0.00")

                    ' Labour diff is labour sales minus employee cost minus sublet: labour 300,
                    ' employee cost 120 and sublet 30 give diff 150 and 50.00% of 300.
                    uTotalArea -= uCostEmp
                    uTotalArea -= uTotalSub
                    uCustTotal(7) += uTotalArea
                    pRTable.Cells(uPageRow, 9).Text = Format(uTotalArea, "$###,###,##0.00")

                    uTotalArea = RetPerProfit(uTotalArea, uTotalAreaCost)
                    If uTotalArea < 0 Then
                        pRTable.Cells(uPageRow, 10).Text = Format(uTotalArea, "(#,##0.00%)")
                    Else
                        pRTable.Cells(uPageRow, 10).Text = Format(uTotalArea, "#,##0.00%")
                    End If

                    ' SUBTOT is the invoice amount; invoice cost is parts cost plus sublet plus
                    ' employee cost, and the diff and percent are measured against SUBTOT.
                    uTotalAreaCost = DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "SUBTOT")
                    uCustTotal(8) += uTotalAreaCost
                    pRTable.Cells(uPageRow, 11).Text = Format(uTotalAreaCost, "$###,###,##0.00")

                    uTotalArea = uPercProfit + uTotalSub + uCostEmp
                    uCustTotal(9) += uTotalArea
                    pRTable.Cells(uPageRow, 12).Text = Format(uTotalArea, "$###,###,##0.00")

                    uTotalArea = uTotalAreaCost - uTotalArea
                    uCustTotal(10) += uTotalArea
                    pRTable.Cells(uPageRow, 13).Text = Format(uTotalArea, "$###,###,##0.00")
                    uTotalArea = RetPerProfit(uTotalArea, uTotalAreaCost)
                    If uTotalArea < 0 Then
                        pRTable.Cells(uPageRow, 14).Text = Format(uTotalArea, "(#,##0.00%)")
                    Else
                        pRTable.Cells(uPageRow, 14).Text = Format(uTotalArea, "#,##0.00%")
                    End If

                    ' The running customer totals are rounded to cents after every invoice, so
                    ' each sum only builds on two-decimal amounts.
                    For iCtr = 1 To 10
                        uCustTotal(iCtr) = Math.Round(uCustTotal(iCtr), 2)
                    Next iCtr

                    pRTable.Rows(uPageRow).Style.Font = New Font("TIMES NEW ROMAN", 7, FontStyle.Regular)

                    uPageRow += 1

                End If
                SysVar.TInvoiceTable.Next()

            Loop

            ' Writes an empty separator row spanning all 15 columns, then the customer totals row.
            ' Its percents are summed diff over summed base, not an average of per-invoice
            ' percents: invoices at 50/100 and 10/100 give 60/200 = 30.00%.
            If uNoInvoice Then
                pRTable.Cells(uPageRow, 0).SpanCols = 15
                uPageRow += 1
                pRTable.Cells(uPageRow, 0).SpanCols = 2
                pRTable.Cells(uPageRow, 0).Text = " CUSTOMER TOTALS:"
                pRTable.Cells(uPageRow, 2).Text = Format(uCustTotal(1), "$###,###,##0.00")
                pRTable.Cells(uPageRow, 3).Text = Format(uCustTotal(2), "$###,###,##0.00")
                pRTable.Cells(uPageRow, 4).Text = Format(uCustTotal(3), "$###,###,##0.00")
                uTotalArea = 0
                uTotalArea = RetPerProfit(uCustTotal(3), uCustTotal(1))
                If uTotalArea < 0 Then
                    pRTable.Cells(uPageRow, 5).Text = Format(uTotalArea, "(##,##0.00%)")
                Else
                    pRTable.Cells(uPageRow, 5).Text = Format(uTotalArea, "##,##0.00%")
                End If
                pRTable.Cells(uPageRow, 6).Text = Format(uCustTotal(4), "$###,###,##0.00")
                pRTable.Cells(uPageRow, 7).Text = Format(uCustTotal(5), "$###,###,##0.00")
                pRTable.Cells(uPageRow, 8).Text = Format(uCustTotal(6), "$###,###,##0.00")
                pRTable.Cells(uPageRow, 9).Text = Format(uCustTotal(7), "$###,###,##0.00")
                uTotalArea = 0
                uTotalArea = RetPerProfit(uCustTotal(7), uCustTotal(4))
                If uTotalArea < 0 Then
                    pRTable.Cells(uPageRow, 10).Text = Format(uTotalArea, "(##,##0.00%)")
                Else
                    pRTable.Cells(uPageRow, 10).Text = Format(uTotalArea, "##,##0.00%")
                End If
                pRTable.Cells(uPageRow, 11).Text = Format(uCustTotal(8), "$###,###,##0.00")
                pRTable.Cells(uPageRow, 12).Text = Format(uCustTotal(9), "$###,###,##0.00")
                pRTable.Cells(uPageRow, 13).Text = Format(uCustTotal(10), "$###,###,##0.00")
                uTotalArea = 0
                uTotalArea = RetPerProfit(uCustTotal(10), uCustTotal(8))
                If uTotalArea < 0 Then
                    pRTable.Cells(uPageRow, 14).Text = Format(uTotalArea, "(##,##0.00%)")
                Else
                    pRTable.Cells(uPageRow, 14).Text = Format(uTotalArea, "##,##0.00%")
                End If
                pRTable.Rows(uPageRow).Style.Font = New Font("TIMES NEW ROMAN", 7, FontStyle.Bold)
                uPageRow += 1

                ' Customer totals go into the grand totals only through this block, so skipped
                ' customers add nothing; each grand total is rounded to cents after adding.
                For iCtr = 1 To 10
                    uGndTotal(iCtr) += uCustTotal(iCtr)
                    uGndTotal(iCtr) = Math.Round(uGndTotal(iCtr), 2)
                Next iCtr
                '---------------------------------------------------------------------------------------------------------------------

                pRTable.Rows(uPageRow).Style.BackColor = Color.FromArgb(225, 225, 225)
                uPageRow += 1

                uNoInvoice = False

            End If

            ' When one customer was asked for, the loop stops after the first group instead of
            ' scanning the remaining rows.
            If uCust_ID.ToString.Trim.Length > 0 Then
                Exit Do
            End If

        Loop

        'Do Grand Totals
        pRTable.Cells(uPageRow, 0).SpanCols = 15
        uPageRow += 1
        pRTable.Cells(uPageRow, 0).SpanCols = 2
        pRTable.Cells(uPageRow, 0).Text = " GRAND TOTALS:"
        pRTable.Cells(uPageRow, 2).Text = Format(uGndTotal(1), "$###,###,##0.00")
        pRTable.Cells(uPageRow, 3).Text = Format(uGndTotal(2), "$###,###,##0.00")
        pRTable.Cells(uPageRow, 4).Text = Format(uGndTotal(3), "$###,###,##0.00")
        uTotalArea = RetPerProfit(uGndTotal(3), uGndTotal(1))
        If uTotalArea < 0 Then
            pRTable.Cells(uPageRow, 5).Text = Format(uTotalArea, "(##,##0.00%)")
        Else
            pRTable.Cells(uPageRow, 5).Text = Format(uTotalArea, "##,##0.00%")
        End If
        pRTable.Cells(uPageRow, 6).Text = Format(uGndTotal(4), "$###,###,##0.00")
        pRTable.Cells(uPageRow, 7).Text = Format(uGndTotal(5), "$###,###,##0.00")
        pRTable.Cells(uPageRow, 8).Text = Format(uGndTotal(6), "$###,###,##0.00")
        pRTable.Cells(uPageRow, 9).Text = Format(uGndTotal(7), "$###,###,##0.00")
        uTotalArea = RetPerProfit(uGndTotal(7), uGndTotal(4))
        If uTotalArea < 0 Then
            pRTable.Cells(uPageRow, 10).Text = Format(uTotalArea, "(##,##0.00%)")
        Else
            pRTable.Cells(uPageRow, 10).Text = Format(uTotalArea, "##,##0.00%")
        End If
        pRTable.Cells(uPageRow, 11).Text = Format(uGndTotal(8), "$###,###,##0.00")
        pRTable.Cells(uPageRow, 12).Text = Format(uGndTotal(9), "$###,###,##0.00")
        pRTable.Cells(uPageRow, 13).Text = Format(uGndTotal(10), "$###,###,##0.00")
        uTotalArea = RetPerProfit(uGndTotal(10), uGndTotal(8))
        If uTotalArea < 0 Then
            pRTable.Cells(uPageRow, 14).Text = Format(uTotalArea, "(##,##0.00%)")
        Else
            pRTable.Cells(uPageRow, 14).Text = Format(uTotalArea, "##,##0.00%")
        End If
        pRTable.Rows(uPageRow).Style.Font = New Font("TIMES NEW ROMAN", 7, FontStyle.Bold)

        uPageRow += 1

        ' The cell font size, padding and black 1pt borders and grid lines apply to the whole
        ' table, after all rows have been filled.
        pRTable.CellStyle.FontSize = 9
        pRTable.CellStyle.Padding.All = "1mm"

        ' set all borders to 1pt black
        pRTable.Style.Borders.All = New LineDef("1pt", Color.Black)
        pRTable.Style.GridLines.All = New LineDef("1pt", Color.Black)
        pRTable.Style.GridLines.Horz = New LineDef("1pt", Color.Black)
        pRTable.Style.GridLines.Vert = New LineDef("1pt", Color.Black)

        ' The finished table is added to Pdoc's body here; the caller still has to call Generate
        ' before showing it.
        Pdoc.Body.Children.Add(pRTable)

        pRTable = Nothing
        pRTableH = Nothing

        uPageRow = 0
        uCompany = Nothing
        uCust_ID = Nothing
        uCustCode = Nothing
        uCustTotal = Nothing
        uGndTotal = Nothing
        uFromQDate = Nothing
        uToQDate = Nothing
        uInvoice = Nothing
        iCtr = Nothing
        uNoInvoice = Nothing
        uWrite = Nothing
        uCostPart = Nothing
        uCostEmp = Nothing
        uPercProfit = Nothing
        uTotalArea = Nothing
        uTotalSub = Nothing
        uTotalAreaCost = Nothing
        lblMsg.Visible = False

        'Clear Filter
        SysVar.TInvoiceTable.ResetFilter()

        ' The filter is reset before returning, so the shared invoice table no longer carries this
        ' report's date or customer filter.
        GC.Collect()

    End Sub

    ''' <summary>
    ''' Returns nP divided by nD, with fixed cases first: equal non-zero values give exactly 1.0,
    ''' and any zero base gives 0 instead of dividing. Examples: (50, 200) is 0.25, (5, 0) is 0,
    ''' (200, 200) is 1.0, and (-10, -20) is 0.5.
    ''' </summary>
    Private Function RetPerProfit(ByVal nP As Double, ByVal nD As Double) As Double

        RetPerProfit = 0.0

        If nP = nD AndAlso nD <> 0.0 Then
            RetPerProfit = 1.0
        ElseIf nP = 0.0 And nD = 0.0 Then
            RetPerProfit = 0.0
        ElseIf nP <> 0.0 And nD = 0.0 Then
            RetPerProfit = 0.0
        Else
            RetPerProfit = nP / nD
        End If
        Return RetPerProfit

    End Function

End Class
