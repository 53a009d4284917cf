''' <summary>
''' Lets the user choose a work order date range and, optionally, a customer and one of that
''' customer's unit numbers, then builds a landscape work order report and shows it for preview or
''' printing. Both button handlers check the dates, lock the inputs and call
''' PrintWorkWorderDetailList to fill the shared Pdoc document. They then call Pdoc.Generate, hand
''' Pdoc to a PreviewNew window and call Pdoc.Clear so the next run starts empty. The report filters
''' the shared SysVar.TWOrderTable and walks it in blocks of consecutive rows with the same Cust_Id,
''' writing a header, detail rows and a totals row for each block, then grand totals. The filter is
''' removed at the end so other code sees the whole table again.
''' </summary>
Public Class PrWordDet
    ''This Form is used to Print Work Order Detail

    Private Sub LookCustomer()
        ' Search/Browse Customer
        SysVar.iStrData = " "
        ' SysVar.iStrData is set to a single space first, so an OK result never copies a value
        ' left over from an earlier lookup; LookCust gets the current code and "CUSTID" as its
        ' starting values.
        Dim XChild5 As New LookCust(txtCust_Code.Text.ToString, "CUSTID")
        If XChild5.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ' Only an OK result changes the code; on Cancel the typed text stays as it was.
            txtCust_Code.Text = SysVar.iStrData.ToString
        End If
        ' The dialog is disposed on both paths because ShowDialog does not dispose a form when it
        ' closes.
        XChild5.Dispose()
    End Sub

    Private Sub PrWordDet_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' Pdoc is shared by both buttons and lives as long as the form, so it is released here and
        ' not after each report.
        Pdoc.Dispose()
        GC.Collect()
    End Sub

    Private Sub PrWordDet_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        ' Enter moves focus like Tab, and Handled stops the Enter key from also reaching the
        ' focused control.
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SendKeys.Send("{Tab}")
        End If
    End Sub

    Private Sub PrWordDet_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Tooltips name the F5 and double-click shortcuts, which txtCust_Code_KeyDown and
        ' txtCust_Code_DoubleClick handle.
        ToolTip.SetToolTip(btnExit, "Close and Exit Print Work Order Detail List")
        ToolTip.SetToolTip(btnPrint, "Print Work Order Detail List directly to Printer")
        ToolTip.SetToolTip(btnPreview, "Preview Work Order List")
        ToolTip.SetToolTip(C1DFromDate, "Enter From Work Order Date to Select Work Orders from")
        ToolTip.SetToolTip(C1DToDate, "Enter TO Work Order Date to Select Work Orders to")
        ToolTip.SetToolTip(txtCust_Code, "Enter Customer Code - Press F5 or Double Click to Search / Browse Customer list")
        ToolTip.SetToolTip(txtUnitNo, "Enter Customer Unit Number to print for.")

        ' Both fields are forced to upper case so typed codes match the upper-cased form that
        ' txtCust_Code_Validating looks up.
        txtCust_Code.Clear()
        txtUnitNo.Clear()
        txtCust_Code.CharacterCasing = CharacterCasing.Upper
        txtUnitNo.CharacterCasing = CharacterCasing.Upper
        ' The unit number is enabled only after txtCust_Code_Validating finds the customer,
        ' because the report uses a unit only together with a customer.
        txtUnitNo.Enabled = False
        ' The default range covers the last 30 days through today, both with the time part
        ' removed.
        C1DFromDate.Value = DateAdd(DateInterval.Day, -30, Now.Date)
        C1DToDate.Value = Now.Date

        Cursor.Current = Cursors.Default
    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    Private Sub btnPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPreview.Click
        ' Both dates must hold a value and From may not be later than To; the checks compare only
        ' the date part, so From equal to To (one day) is allowed.
        If C1DToDate.ValueIsDbNull Then
            MsgBox("Error in To Work Order Date!", MsgBoxStyle.OkOnly, "TO Work Order Date Validation")
            Exit Sub
        End If
        If C1DFromDate.ValueIsDbNull Then
            MsgBox("Error in From Work Order Date!", MsgBoxStyle.OkOnly, "From Work Order Date Validation")
            Exit Sub
        End If
        ' Same-day values pass because .Date drops any time part before the comparison.
        Dim xFromDate As Date = C1DFromDate.Value
        Dim xToDate As Date = C1DToDate.Value
        If xFromDate.Date > xToDate.Date Then
            MsgBox("Error in Work Order Date Range!", MsgBoxStyle.OkOnly, "Work Order Date Range Validation")
            Exit Sub
        End If
        xFromDate = Nothing
        xToDate = Nothing
        ' The inputs are locked while the report is built so the dates and customer code it reads
        ' cannot change halfway through.
        Cursor.Current = Cursors.WaitCursor
        btnPreview.Enabled = False
        btnExit.Enabled = False
        btnPrint.Enabled = False
        txtCust_Code.Enabled = False
        C1DFromDate.Enabled = False
        C1DToDate.Enabled = False
        ' The report table has to be added to Pdoc before Generate lays out the pages.
        PrintWorkWorderDetailList()
        Pdoc.Generate()
        ' The False argument and the modal ShowDialog make this the on-screen preview; this method
        ' waits here until the window closes.
        Dim tPrvDlg As New PreviewNew(Pdoc, "Print Work Order Detail List", False)
        tPrvDlg.ShowDialog(Me)
        tPrvDlg.Dispose()
        ' Clearing Pdoc after the window closes removes this report, so the next preview or print
        ' does not add a second table to the old one.
        Pdoc.Clear()
        GC.Collect()
        ' The controls are unlocked only after the preview window has closed.
        btnPreview.Enabled = True
        btnExit.Enabled = True
        btnPrint.Enabled = True
        txtCust_Code.Enabled = True
        C1DFromDate.Enabled = True
        C1DToDate.Enabled = True
        Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' Runs the same checks and report build as btnPreview_Click, but passes True to PreviewNew and
    ''' opens it with Show instead of ShowDialog.
    ''' </summary>
    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        If C1DToDate.ValueIsDbNull Then
            MsgBox("Error in To Work Order Date!", MsgBoxStyle.OkOnly, "TO Work Order Date Validation")
            Exit Sub
        End If
        If C1DFromDate.ValueIsDbNull Then
            MsgBox("Error in From Work Order Date!", MsgBoxStyle.OkOnly, "From Work Order Date Validation")
            Exit Sub
        End If
        Dim xFromDate As Date = C1DFromDate.Value
        Dim xToDate As Date = C1DToDate.Value
        If xFromDate.Date > xToDate.Date Then
            MsgBox("Error in Work Order Date Range!", MsgBoxStyle.OkOnly, "Work Order Date Range Validation")
            Exit Sub
        End If
        xFromDate = Nothing
        xToDate = Nothing
        Cursor.Current = Cursors.WaitCursor
        btnPreview.Enabled = False
        btnExit.Enabled = False
        btnPrint.Enabled = False
        txtCust_Code.Enabled = False
        C1DFromDate.Enabled = False
        C1DToDate.Enabled = False
        Cursor.Current = Cursors.WaitCursor
        ' The report is built with the same locked inputs as the preview path.
        PrintWorkWorderDetailList()

        Pdoc.Generate()

        ' True is the only argument that differs from the preview call.
        Dim tPrvDlg As New PreviewNew(Pdoc, "Print Work Order Detail List", True)
        tPrvDlg.Show(Me)
        tPrvDlg.Dispose()
        ' Pdoc is cleared here as in btnPreview_Click so runs do not build on each other's
        ' content.
        Pdoc.Clear()
        GC.Collect()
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
    ''' Double-click and F5 both open the same customer search.
    ''' </summary>
    Private Sub txtCust_Code_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCust_Code.DoubleClick
        LookCustomer()
    End Sub

    Private Sub txtCust_Code_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCust_Code.KeyDown
        ' Handled keeps F5 from being processed again after the search dialog closes.
        If e.KeyCode = Keys.F5 Then
            e.Handled = True
            LookCustomer()
        End If
    End Sub

    Private Sub txtCust_Code_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtCust_Code.Validating
        ' The code is upper-cased and trimmed here as well, so pasted or padded text matches the
        ' same way typed text does.
        Dim xStr As String = txtCust_Code.Text.ToString.ToUpper.Trim
        ' The name label is cleared first, so a failed or empty lookup never shows the previous
        ' customer's name.
        lblCustName.ResetText()
        If xStr.ToString.Length > 0 Then
            ' Codes shorter than 20 characters go through SysFunc.FillInSpace with length 20
            ' before the search; longer codes are searched as they are. The report builder treats
            ' the code the same way, so a code that passes here also matches in the report filter.
            If xStr.ToString.Length < 20 Then
                xStr = SysFunc.FillInSpace(xStr.ToString, 20)
            End If
            ' The search uses the CUSTOMER_CUSTID index of the shared customer table; a match also
            ' leaves that table positioned on the customer, and the Company field is read from
            ' there.
            If SysVar.TCustomerTable.Find("CUST_ID:" & SysFunc.PrepareStr(xStr.ToString), "CUSTOMER_CUSTID", False, False) Then
                lblCustName.Text = DBFOpen.GetStrData(SysVar.TCustomerTable, "Company").ToString.Trim
                ' A valid customer enables a fresh, empty unit number, so a unit typed for another
                ' customer is not carried over.
                txtUnitNo.Enabled = True
                txtUnitNo.Clear()
            Else
                MsgBox("Customer Code NOT on File.", MsgBoxStyle.Critical, "Customer Code Validation")
                txtCust_Code.Clear()
                txtUnitNo.Enabled = False
                txtUnitNo.Clear()
                ' Cancel keeps focus in the customer box until the code is cleared or a code on
                ' file is entered.
                e.Cancel = True
            End If
        Else
            ' An empty code is allowed and means all customers, so the unit number is disabled, as
            ' it only counts together with a customer.
            txtUnitNo.Enabled = False
        End If
        xStr = Nothing
    End Sub

    ''' <summary>
    ''' Builds the whole report into Pdoc: a page header table (itbl0) and a body table (itbl1)
    ''' whose rows are filled from the filtered work order table. The caller must call Pdoc.Generate
    ''' afterwards. mRowCtr is the next free row of itbl1, and row 0 holds the column titles.
    ''' </summary>
    Private Sub PrintWorkWorderDetailList()
        Dim mRowCtr As Integer = 0
        Dim xCustName As String = ""            ' Customer Name
        Dim xCustId As String = ""
        Dim xUnitNo As String = ""
        Dim xGroupCode As String = ""
        ' Slots 1 to 8 and 10 are used (Parts, Labour, SubTot, Gst, Pst, OtherTax1, OtherTax2,
        ' Total, Supplies); slot 0 and slot 9 are not used. GTotal holds one customer block's sums
        ' and CustTotal adds those blocks up into the grand totals.
        Dim GTotal(10) As Double
        Dim CustTotal(10) As Double

        ' The customer code and unit number go through SysFunc.FillInSpace with widths 20 and 15,
        ' the same handling txtCust_Code_Validating gives the code before its search.
        xCustId = txtCust_Code.Text.ToString.Trim
        If xCustId.ToString.Length > 0 Then
            If xCustId.ToString.Length < 20 Then
                xCustId = SysFunc.FillInSpace(xCustId.ToString, 20)
            End If
        End If

        xUnitNo = txtUnitNo.Text.ToString.Trim
        If xUnitNo.ToString.Length > 0 Then
            If xUnitNo.ToString.Length < 15 Then
                xUnitNo = SysFunc.FillInSpace(xUnitNo.ToString, 15)
            End If
        End If

        'Create Header Table: Rendertable 0
        Dim itbl0 As New C1.C1Preview.RenderTable(Pdoc)
        ' itbl1 is built row by row below and only added to Pdoc.Body at the end of this method.
        Dim itbl1 As New C1.C1Preview.RenderTable(Pdoc)

        ' Landscape with 0.3 inch margins leaves room for the 14 body columns, whose widths add up
        ' to 11.
        Pdoc.PageLayout.PageSettings.Landscape = True
        Pdoc.PageLayout.PageSettings.BottomMargin = ".3in"
        Pdoc.PageLayout.PageSettings.TopMargin = ".3in"
        Pdoc.PageLayout.PageSettings.RightMargin = ".3in"
        Pdoc.PageLayout.PageSettings.LeftMargin = ".3in"
        Pdoc.Style.FontName = "Times New Roman"
        'get System Value Record
        SysVar.TSysValueTable.First()
        '**********************RENDER TABLE (0) *************************************************************************
        Pdoc.PageLayout.PageHeader = itbl0
        ' Three auto-sized columns: left for the date, centre for the title, right for the page
        ' count. Rows 0 and 2 span all three columns.
        itbl0.Cols(0).SizingMode = C1.C1Preview.TableSizingModeEnum.Auto
        itbl0.Cols(1).SizingMode = C1.C1Preview.TableSizingModeEnum.Auto
        itbl0.Cols(2).SizingMode = C1.C1Preview.TableSizingModeEnum.Auto
        itbl0.Style.Spacing.Bottom = "2mm"
        itbl0.Cols(0).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Left
        itbl0.Cols(1).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Center
        itbl0.Cols(2).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Right
        itbl0.Cells(0, 0).SpanCols = 3
        itbl0.Cells(0, 0).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Center
        ' TSysValueTable.First() above positions the system value record that supplies this
        ' company name.
        itbl0.Cells(0, 0).Text = DBFOpen.GetStrData(SysVar.TSysValueTable, "Company").ToString.Trim
        itbl0.Cells(0, 0).Style.FontSize = 12
        itbl0.Cells(0, 0).Style.FontBold = True
        itbl0.Cells(0, 0).Style.FontUnderline = True
        ' The printed date is the day the report runs, not a date from the selected range.
        itbl0.Cells(1, 0).Text = "Date: " & Format(Now.Date, "MMM dd, yyyy")
        itbl0.Cells(1, 0).Style.FontSize = 10
        itbl0.Cells(1, 0).Style.FontBold = True
        itbl0.Cells(1, 1).Text = "WORK ORDER DETAIL LIST"
        itbl0.Cells(1, 1).Style.FontSize = 10
        itbl0.Cells(1, 1).Style.FontBold = True
        ' [PageNo] and [PageCount] are C1Preview tags that are filled in per page when Pdoc is
        ' generated.
        itbl0.Cells(1, 2).Text = "Page: [PageNo] of  [PageCount]"
        itbl0.Cells(1, 2).Style.FontSize = 10
        itbl0.Cells(1, 2).Style.FontBold = True
        itbl0.Cells(2, 0).SpanCols = 3
        itbl0.Cells(2, 0).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Center
        ' Shows the selected range so the printed report records its own filter.
        itbl0.Cells(2, 0).Text = "From Work Order Date: " & Format(C1DFromDate.Value, "MMM dd, yyyy") & " TO: " & Format(C1DToDate.Value, "MMM dd, yyyy")
        itbl0.Cells(2, 0).Style.FontSize = 10
        itbl0.Cells(2, 0).Style.FontBold = True

        ' mRowCtr is reset before the body is built.
        mRowCtr = 0
        '********************************************************************************************
        '**************************RENDER TABLE (1)*************************************************
        itbl1.RowGroups(0, 1).PageHeader = True

        itbl1.Cells(0, 0).Text = "W/O DATE"
        itbl1.Cells(0, 1).Text = "W/O #"
        itbl1.Cells(0, 2).Text = "PARTS"
        ' Column headings follow regional settings: LABOR or LABOUR from SysFunc.RetIsItUS, and
        ' the tax labels from SysFunc.GetTaxText (using the To date) and SysVar.
        itbl1.Cells(0, 3).Text = IIf(SysFunc.RetIsItUS(), "LABOR", "LABOUR")
        itbl1.Cells(0, 4).Text = "SUB-TOTAL"
        itbl1.Cells(0, 5).Text = SysFunc.GetTaxText("GST", C1DToDate.Text).ToString.Trim
        itbl1.Cells(0, 6).Text = SysVar.iPstText.ToString.Trim
        itbl1.Cells(0, 7).Text = SysVar.iOtherTax1Text.ToString.Trim
        itbl1.Cells(0, 8).Text = SysVar.iOtherTax2Text.ToString.Trim
        itbl1.Cells(0, 9).Text = "SUPPLIES"
        itbl1.Cells(0, 10).Text = "TOTAL"
        itbl1.Cells(0, 11).Text = "GL CODE"
        itbl1.Cells(0, 12).Text = "P/O #"
        itbl1.Cells(0, 13).Text = "UNIT #"


        ' Widths are in the document's default unit and match the page header's column order;
        ' change a heading, its width and the data cell together.
        itbl1.Cols(0).Width = 0.9         ' Work Order Date
        itbl1.Cols(1).Width = 0.8         ' Work Order #
        itbl1.Cols(2).Width = 0.7         ' Parts
        itbl1.Cols(3).Width = 0.7         ' Labour
        itbl1.Cols(4).Width = 0.8         ' SUBTOT
        itbl1.Cols(5).Width = 0.7         ' GST
        itbl1.Cols(6).Width = 0.8         ' PST
        itbl1.Cols(7).Width = 0.8         ' OtherTax1
        itbl1.Cols(8).Width = 0.9         ' OtherTax2
        itbl1.Cols(9).Width = 0.8         ' SUPPLIES
        itbl1.Cols(10).Width = 0.9        ' TOTAL
        itbl1.Cols(11).Width = 0.6        ' GL Code
        itbl1.Cols(12).Width = 0.9        ' P/O Code
        itbl1.Cols(13).Width = 0.7        ' UnitNo
        ' Row 0 is the shaded bold heading row; the RowGroups setting above repeats it at the top
        ' of each page.
        itbl1.Rows(0).Style.Font = New Font("TIMES NEW ROMAN", 7, FontStyle.Bold)
        itbl1.Rows(0).Style.TextAlignVert = C1.C1Preview.AlignVertEnum.Center
        itbl1.Rows(0).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Center
        itbl1.Rows(0).Style.BackColor = Color.FromArgb(225, 225, 225)
        ' Money columns 2 to 10 are right-aligned so decimal points line up; the date, order
        ' number and code columns keep the default alignment.
        itbl1.Cols(2).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Right
        itbl1.Cols(3).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Right
        itbl1.Cols(4).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Right
        itbl1.Cols(5).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Right
        itbl1.Cols(6).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Right
        itbl1.Cols(7).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Right
        itbl1.Cols(8).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Right
        itbl1.Cols(9).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Right
        itbl1.Cols(10).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Right
        ' Table Body (Body Detail of the Report)
        mRowCtr = 1
        ' xDoThis marks whether the current customer block has written its header row yet, so each
        ' block gets exactly one header.
        Dim xDoThis As Boolean
        Dim xInvoiceSearch As String = ""
        Dim x As Long
        ' Grand totals are cleared once before any block, while GTotal is cleared at the start of
        ' each block.
        For x = 1 To 10
            CustTotal(x) = 0.0
        Next x
        ' The status label and its Refresh calls update the form while this method runs in the UI
        ' thread.
        lblMsg.Visible = True
        lblMsg.Text = "Processing Invoice List..."
        lblMsg.Refresh()
        Dim xToDate As Date = C1DToDate.Value
        Dim xFromDate As Date = C1DFromDate.Value
        SysVar.TWOrderTable.ActiveIndex = "WORDER_UNITNO"
        ' The filter always limits ORDDATE to the range. When a customer is given, a CUST_ID
        ' condition is put in front, and a UNITNO condition only if a unit number was also given.
        xInvoiceSearch = "(ORDDATE >= '" & SysFunc.RetDBDateFormat(xFromDate.Date) & "' AND ORDDATE <= '" & SysFunc.RetDBDateFormatTime(xToDate.Date) & "')"
        ' A unit number given without a customer is not used in the filter or in the header row.
        If xCustId.ToString.Trim.Length > 0 Then
            If xUnitNo.ToString.Length > 0 Then
                xInvoiceSearch = "CUST_ID = " & SysFunc.PrepareStr(xCustId.ToString) & " AND  UNITNO = " & SysFunc.PrepareStr(xUnitNo.ToString) & " AND " & xInvoiceSearch.ToString

            Else
                xInvoiceSearch = "CUST_ID = " & SysFunc.PrepareStr(xCustId.ToString) & " AND " & xInvoiceSearch.ToString
            End If
        End If
        SysVar.TWOrderTable.ActiveIndex = "WORDER_UNITNO"
        ' The filter is applied to the shared work order table and stays active until ResetFilter
        ' at the end of this method.
        SysVar.TWOrderTable.SetFilter(xInvoiceSearch.ToString, True)
        SysVar.TWOrderTable.First()
        ' The outer loop runs once per block of consecutive rows that share a Cust_Id; the inner
        ' loop reads and moves the table, so the outer loop ends when the inner one reaches the
        ' end.
        While Not SysVar.TWOrderTable.EndOfTable

            ' Each block's totals start from zero.
            For x = 1 To 10
                GTotal(x) = 0.0
            Next x

            xDoThis = False
            xGroupCode = DBFOpen.GetStrData(SysVar.TWOrderTable, "Cust_Id").ToString
            ' Only consecutive rows are grouped: the block ends at the first row with a different
            ' Cust_Id or at the end of the table, so the row order under WORDER_UNITNO decides
            ' which rows share a block.
            While (DBFOpen.GetStrData(SysVar.TWOrderTable, "Cust_Id").ToString = xGroupCode.ToString) And Not SysVar.TWOrderTable.EndOfTable
                ' The first row of a block writes one shaded header row spanning all 14 columns,
                ' then moves the row counter past it.
                If Not xDoThis Then
                    xDoThis = True
                    lblMsg.Text = "Processing Customer: " & xGroupCode.ToString.Trim
                    lblMsg.Refresh()
                    itbl1.Cells(mRowCtr, 0).Style.Font = New Font("TIMES NEW ROMAN", 9, FontStyle.Bold)
                    itbl1.Rows(mRowCtr).Style.BackColor = Color.FromArgb(225, 225, 225)
                    itbl1.Cells(mRowCtr, 0).SpanCols = 14
                    xCustName = ""
                    ' If the customer is not on file the header shows nothing but the optional
                    ' unit text, since xCustName stays empty.
                    If SysVar.TCustomerTable.Find("CUST_ID:" & SysFunc.PrepareStr(xGroupCode.ToString), "CUSTOMER_CUSTID", False, False) Then
                        xCustName = DBFOpen.GetStrData(SysVar.TCustomerTable, "Company").ToString.Trim & "  " & xGroupCode.ToString.Trim
                    End If
                    If xCustId.ToString.Trim.Length > 0 AndAlso xUnitNo.ToString.Length > 0 Then
                        xCustName = xCustName.ToString & "   UNIT #: " & xUnitNo.ToString.Trim
                    End If
                    itbl1.Cells(mRowCtr, 0).Text = xCustName.ToString
                    mRowCtr += 1
                End If
                ' A null order date prints as a blank cell so the row still lines up.
                If SysVar.TWOrderTable.Get("OrdDate").IsNull Then
                    itbl1.Cells(mRowCtr, 0).Text = " "
                Else
                    itbl1.Cells(mRowCtr, 0).Text = Format(SysVar.TWOrderTable.Get("OrdDate").Value, "MMM dd, yyyy")
                End If
                itbl1.Cells(mRowCtr, 1).Text = DBFOpen.GetInt64Data(SysVar.TWOrderTable, "OrderNum")
                ' Parts
                itbl1.Cells(mRowCtr, 2).Text = Format(DBFOpen.GetDoubleData(SysVar.TWOrderTable, "Parts"), "$###,###,##0.00")
                ' Labour
                itbl1.Cells(mRowCtr, 3).Text = Format(DBFOpen.GetDoubleData(SysVar.TWOrderTable, "Labour"), "$###,###,##0.00")
                ' SubTotal
                itbl1.Cells(mRowCtr, 4).Text = Format(DBFOpen.GetDoubleData(SysVar.TWOrderTable, "SubTot"), "$###,###,##0.00")
                ' G.S.T.
                itbl1.Cells(mRowCtr, 5).Text = Format(DBFOpen.GetDoubleData(SysVar.TWOrderTable, "Gst"), "$###,###,##0.00")
                ' P.S.T.
                itbl1.Cells(mRowCtr, 6).Text = Format(DBFOpen.GetDoubleData(SysVar.TWOrderTable, "Pst"), "$###,###,##0.00")
                ' Other Tax 1
                itbl1.Cells(mRowCtr, 7).Text = Format(DBFOpen.GetDoubleData(SysVar.TWOrderTable, "OtherTax1"), "$###,###,##0.00")
                ' Other Tax 2
                itbl1.Cells(mRowCtr, 8).Text = Format(DBFOpen.GetDoubleData(SysVar.TWOrderTable, "OtherTax2"), "$###,###,##0.00")
                ' Supplies
                itbl1.Cells(mRowCtr, 9).Text = Format(DBFOpen.GetDoubleData(SysVar.TWOrderTable, "Supplies"), "$###,###,##0.00")
                ' Total
                itbl1.Cells(mRowCtr, 10).Text = Format(DBFOpen.GetDoubleData(SysVar.TWOrderTable, "Total"), "$###,###,##0.00")
                ' GL Code
                itbl1.Cells(mRowCtr, 11).Text = DBFOpen.GetStrData(SysVar.TWOrderTable, "GLCode").ToString.Trim
                ' P/O #
                itbl1.Cells(mRowCtr, 12).Text = DBFOpen.GetStrData(SysVar.TWOrderTable, "PONum").ToString.Trim

                ' UnitNo
                itbl1.Cells(mRowCtr, 13).Text = DBFOpen.GetStrData(SysVar.TWOrderTable, "UnitNo").ToString.Trim
                ' Detail rows use regular 7-point type, unlike the bold header and totals rows.
                itbl1.Rows(mRowCtr).Style.Font = New Font("TIMES NEW ROMAN", 7, FontStyle.Regular)
                ' Each row's amounts are added into the block totals. Example: Parts 12.50 and
                ' 7.25 on two orders give GTotal(1) = 19.75, which shows under PARTS in the
                ' CUSTOMER TOTALS row.
                GTotal(1) = GTotal(1) + DBFOpen.GetDoubleData(SysVar.TWOrderTable, "Parts")
                GTotal(2) = GTotal(2) + DBFOpen.GetDoubleData(SysVar.TWOrderTable, "Labour")
                GTotal(3) = GTotal(3) + DBFOpen.GetDoubleData(SysVar.TWOrderTable, "SubTot")
                GTotal(4) = GTotal(4) + DBFOpen.GetDoubleData(SysVar.TWOrderTable, "Gst")
                GTotal(5) = GTotal(5) + DBFOpen.GetDoubleData(SysVar.TWOrderTable, "Pst")
                GTotal(6) = GTotal(6) + DBFOpen.GetDoubleData(SysVar.TWOrderTable, "OtherTax1")
                GTotal(7) = GTotal(7) + DBFOpen.GetDoubleData(SysVar.TWOrderTable, "OtherTax2")
                GTotal(8) = GTotal(8) + DBFOpen.GetDoubleData(SysVar.TWOrderTable, "Total")
                ' Supplies is kept in slot 10 while Total sits in slot 8, so the totals rows print
                ' slot 10 under SUPPLIES and slot 8 under TOTAL.
                GTotal(10) = GTotal(10) + DBFOpen.GetDoubleData(SysVar.TWOrderTable, "Supplies")
                'Round to 2 Decimal
                For x = 1 To 10
                    ' The running sums are rounded to cents after each row, so the customer totals
                    ' match the two-decimal amounts on the detail rows.
                    GTotal(x) = Math.Round(GTotal(x), 2)
                    GTotal(x) = Math.Round(GTotal(x), 2)
                Next x

                ' The row counter is advanced and the table moved to the next record together, so
                ' each record fills exactly one row.
                mRowCtr += 1
                SysVar.TWOrderTable.Next()
            End While

            ' After a block, the row at mRowCtr is a blank spacer spanning all columns, the next
            ' row gets the totals and the row after that is a shaded blank. Example: a block
            ' starting at row 1 with two orders uses rows 1 to 6, and the next block starts at row
            ' 7.
            If xDoThis Then
                itbl1.Cells(mRowCtr, 0).SpanCols = 14
                ' Put Totals at the Bottom of Report
                mRowCtr += 1
                ' The label spans the date and order number columns, so the totals line up under
                ' columns 2 to 10 like the detail amounts.
                itbl1.Cells(mRowCtr, 0).SpanCols = 2
                itbl1.Rows(mRowCtr).Style.Font = New Font("TIMES NEW ROMAN", 7, FontStyle.Bold)
                itbl1.Cells(mRowCtr, 0).Text = " CUSTOMER TOTALS:"
                ' Parts
                itbl1.Cells(mRowCtr, 2).Text = Format(GTotal(1), "$###,###,##0.00")
                ' Labour
                itbl1.Cells(mRowCtr, 3).Text = Format(GTotal(2), "$###,###,##0.00")
                ' SubTotal
                itbl1.Cells(mRowCtr, 4).Text = Format(GTotal(3), "$###,###,##0.00")
                ' G.S.T.
                itbl1.Cells(mRowCtr, 5).Text = Format(GTotal(4), "$###,###,##0.00")
                ' P.S.T.
                itbl1.Cells(mRowCtr, 6).Text = Format(GTotal(5), "$###,###,##0.00")
                ' Other Tax 1
                itbl1.Cells(mRowCtr, 7).Text = Format(GTotal(6), "$###,###,##0.00")
                ' Other Tax 2
                itbl1.Cells(mRowCtr, 8).Text = Format(GTotal(7), "$###,###,##0.00")
                ' Supplies
                itbl1.Cells(mRowCtr, 9).Text = Format(GTotal(10), "$###,###,##0.00")
                ' Total
                itbl1.Cells(mRowCtr, 10).Text = Format(GTotal(8), "$###,###,##0.00")
                ' The block's totals are then added into the grand totals and rounded to cents.
                mRowCtr += 1
                For x = 1 To 10
                    CustTotal(x) = CustTotal(x) + GTotal(x)
                    CustTotal(x) = Math.Round(CustTotal(x), 2)
                Next x
                ' This shaded empty row separates one customer's block from the next.
                itbl1.Rows(mRowCtr).Style.BackColor = Color.FromArgb(225, 225, 225)
                mRowCtr += 1
                xDoThis = False
            End If
            ' With a customer code the filter returns only that customer, so the loop stops after
            ' its first block.
            If xCustId.ToString.Trim.Length > 0 Then
                'One Customer
                Exit While
            End If
        End While
        ' After the last block, a blank spacer row comes before the grand totals; with no matching
        ' orders the report holds only the heading, this spacer and zero grand totals.
        itbl1.Cells(mRowCtr, 0).SpanCols = 14
        itbl1.Cells(mRowCtr, 0).Text = "  "
        mRowCtr += 1

        itbl1.Rows(mRowCtr).Style.Font = New Font("TIMES NEW ROMAN", 7, FontStyle.Bold)
        itbl1.Cells(mRowCtr, 0).SpanCols = 2
        ' The grand totals use the same column layout and slot mapping as the customer totals
        ' rows.
        itbl1.Cells(mRowCtr, 0).Text = " GRAND TOTALS:"
        ' Parts
        itbl1.Cells(mRowCtr, 2).Text = Format(CustTotal(1), "$###,###,##0.00")
        ' Labour
        itbl1.Cells(mRowCtr, 3).Text = Format(CustTotal(2), "$###,###,##0.00")
        ' SubTotal
        itbl1.Cells(mRowCtr, 4).Text = Format(CustTotal(3), "$###,###,##0.00")
        ' G.S.T.
        itbl1.Cells(mRowCtr, 5).Text = Format(CustTotal(4), "$###,###,##0.00")
        ' P.S.T.
        itbl1.Cells(mRowCtr, 6).Text = Format(CustTotal(5), "$###,###,##0.00")
        ' Other Tax 1
        itbl1.Cells(mRowCtr, 7).Text = Format(CustTotal(6), "$###,###,##0.00")
        ' Other Tax 2
        itbl1.Cells(mRowCtr, 8).Text = Format(CustTotal(7), "$###,###,##0.00")
        ' Supplies
        itbl1.Cells(mRowCtr, 9).Text = Format(CustTotal(10), "$###,###,##0.00")
        ' Total
        itbl1.Cells(mRowCtr, 10).Text = Format(CustTotal(8), "$###,###,##0.00")
        mRowCtr += 1

        ' Cell styling, borders and grid lines are set on the finished table before it is added to
        ' the body.
        itbl1.CellStyle.FontSize = 7
        itbl1.CellStyle.Padding.All = "1mm"
        itbl1.Style.Borders.All = New C1.C1Preview.LineDef("1pt", Color.Black)
        itbl1.Style.GridLines.All = New C1.C1Preview.LineDef("1pt", Color.Black)
        itbl1.Style.GridLines.Horz = New C1.C1Preview.LineDef("1pt", Color.Black)
        itbl1.Style.GridLines.Vert = New C1.C1Preview.LineDef("1pt", Color.Black)
        ' This adds the table to Pdoc; the page header was already set to itbl0 earlier.
        Pdoc.Body.Children.Add(itbl1)

        '' Clean Up Table
        itbl1 = Nothing
        itbl0 = Nothing
        mRowCtr = Nothing
        xCustName = Nothing
        xCustId = Nothing
        xUnitNo = Nothing
        xGroupCode = Nothing
        GTotal = Nothing
        CustTotal = Nothing
        xToDate = Nothing
        xFromDate = Nothing
        x = Nothing
        xDoThis = Nothing
        xInvoiceSearch = Nothing
        ' The status label is hidden once the table is built.
        lblMsg.Visible = False
        ' Clearing the filter and going back to the first record leaves the shared work order
        ' table unfiltered for the rest of the program.
        SysVar.TWOrderTable.ResetFilter()
        SysVar.TWOrderTable.First()
        GC.Collect()
    End Sub

End Class
