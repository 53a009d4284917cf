''' <summary>
''' Lets the user choose a work order date range, and optionally a customer and unit number, then
''' builds a landscape table report in the form's Pdoc document. The report is handed to PreviewNew
''' either as a modal preview or for printing. The Preview and Print handlers check the dates, lock
''' the inputs, call PrWorkOrderList to fill Pdoc, generate it, show it, and then clear Pdoc for the
''' next run. Validating the customer code decides whether the unit number box is usable.
''' PrWorkOrderList reads both boxes, filters the shared SysVar work order table and resets that
''' filter before returning.
''' </summary>
Public Class PrWoList

    ''' <summary>
    ''' Opens the LookCust browser seeded with the current text. The chosen code comes back through
    ''' the shared SysVar.iStrData, which is blanked first and copied into the box only when the
    ''' dialog returns OK.
    ''' </summary>
    Private Sub LookCustomer()
        ' ## Look Customer File for Customer Code to Print List for
        SysVar.iStrData = " "
        Dim LkCustomer As LookCust = New LookCust(txtCust_Code.Text.ToString, "CUSTID")
        If LkCustomer.ShowDialog = Windows.Forms.DialogResult.OK Then
            txtCust_Code.Text = SysVar.iStrData.ToString
        End If
        ' A form shown with ShowDialog is not disposed when it closes, so it is released here by
        ' hand.
        LkCustomer.Dispose()
    End Sub

    Private Sub PrWoList_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' ## On Form Close
        Pdoc.Dispose()
        GC.Collect()
    End Sub

    Private Sub PrWoList_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        ' ## On KeyDown Process
        If e.KeyCode = Keys.Enter Then
            ' Turning Enter into Tab moves focus to the next control, so leaving the customer box
            ' by Enter still runs its Validating check.
            e.Handled = True
            SendKeys.Send("{Tab}")
        End If
    End Sub

    Private Sub PrWoList_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' ## On Form Load Process
        ToolTip.SetToolTip(btnExit, "Close and Exit Print Work Order List")
        ToolTip.SetToolTip(btnPrint, "Print Work Order List directly to Printer")
        ToolTip.SetToolTip(btnPreview, "Preview Work Order List")
        ToolTip.SetToolTip(C1DFromDate, "Enter From Work Order Date to Select Work Orders from")
        ToolTip.SetToolTip(C1DToDate, "Enter TO Work Order Date to Select Work Orders to")
        ToolTip.SetToolTip(txtCust_Code, "Enter Customer Code - Press F5 or Double Click to Search / Browse Customer list")
        ToolTip.SetToolTip(txtUnitNo, "Enter Customer Unit Number to print for.")
        ' ## Clear controls
        txtCust_Code.Clear()
        txtUnitNo.Clear()
        ' ## Set properties
        txtCust_Code.CharacterCasing = CharacterCasing.Upper
        txtUnitNo.CharacterCasing = CharacterCasing.Upper
        ' The unit box stays disabled until txtCust_Code_Validating finds the customer, because a
        ' unit number is filtered only together with a customer.
        txtUnitNo.Enabled = False
        ' ## Set initial values
        C1DFromDate.Value = DateAdd(DateInterval.Day, -30, Now.Date)
        C1DToDate.Value = Now.Date
        Cursor.Current = Cursors.Default

    End Sub

    Private Sub btnExit_Click(sender As Object, e As EventArgs) Handles btnExit.Click
        ' ## Close and Exit
        Me.Close()
    End Sub

    Private Sub btnPreview_Click(sender As Object, e As EventArgs) Handles btnPreview.Click
        ' ## Preview the Work Order List
        If C1DToDate.ValueIsDbNull = True Then
            MsgBox("Error in To Work Order Date!", MsgBoxStyle.OkOnly, "TO Work Order Date Validation")
            Exit Sub
        End If

        If C1DFromDate.ValueIsDbNull = True Then
            MsgBox("Error in From Work Order Date!", MsgBoxStyle.OkOnly, "From Work Order Date Validation")
            Exit Sub
        End If

        Dim FromDate As Date = C1DFromDate.Value
        Dim ToDate As Date = C1DToDate.Value

        ' ## Check From and To Work Order Date Entered
        If FromDate.Date > ToDate.Date Then
            MsgBox("Error in Work Order Date Range!", MsgBoxStyle.OkOnly, "Work Order Date Range Validation")
            Exit Sub
        End If

        FromDate = Nothing
        ToDate = Nothing
        Cursor.Current = Cursors.WaitCursor
        ' ## Disable controls
        btnPreview.Enabled = False
        btnExit.Enabled = False
        btnPrint.Enabled = False
        txtCust_Code.Enabled = False
        C1DFromDate.Enabled = False
        C1DToDate.Enabled = False
        ' ## Generate Work Order List and Preview
        PrWorkOrderList()
        Pdoc.Generate()
        Dim DispRep As PreviewNew = New PreviewNew(Pdoc, "Print Work Order List", False)
        DispRep.ShowDialog(Me)
        DispRep.Dispose()
        Pdoc.Clear()
        GC.Collect()
        ' ## Enable controls
        btnPreview.Enabled = True
        btnExit.Enabled = True
        btnPrint.Enabled = True
        txtCust_Code.Enabled = True
        C1DFromDate.Enabled = True
        C1DToDate.Enabled = True
        Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' Same validation and build sequence as Preview. The difference is that PreviewNew receives
    ''' True and is shown with the non-modal Show instead of ShowDialog.
    ''' </summary>
    Private Sub btnPrint_Click(sender As Object, e As EventArgs) Handles btnPrint.Click
        ' ## Print the Work Order List
        If C1DToDate.ValueIsDbNull = True Then
            MsgBox("Error in To Work Order Date!", MsgBoxStyle.OkOnly, "TO Work Order Date Validation")
            Exit Sub
        End If

        If C1DFromDate.ValueIsDbNull = True Then
            MsgBox("Error in From Work Order Date!", MsgBoxStyle.OkOnly, "From Work Order Date Validation")
            Exit Sub
        End If


        Dim FromDate As Date = C1DFromDate.Value
        Dim ToDate As Date = C1DToDate.Value

        ' ## Check From and To Work Order Date Entered
        If FromDate.Date > ToDate.Date Then
            MsgBox("Error in Work Order Date Range!", MsgBoxStyle.OkOnly, "Work Order Date Range Validation")
            Exit Sub
        End If

        FromDate = Nothing
        ToDate = Nothing
        Cursor.Current = Cursors.WaitCursor
        ' ## Disable controls
        btnPreview.Enabled = False
        btnExit.Enabled = False
        btnPrint.Enabled = False
        txtCust_Code.Enabled = False
        C1DFromDate.Enabled = False
        C1DToDate.Enabled = False
        Cursor.Current = Cursors.WaitCursor

        ' ## Print Work Order List directly to printer
        PrWorkOrderList()
        Pdoc.Generate()
        Dim DispRep As PreviewNew = New PreviewNew(Pdoc, "Print Work Order List", True)
        DispRep.Show(Me)
        DispRep.Dispose()
        Pdoc.Clear()
        GC.Collect()
        ' Focus is returned to this form after the PreviewNew window was shown over it.
        Me.Focus()
        Cursor.Current = Cursors.Default

        ' ## Enable controls
        btnPreview.Enabled = True
        btnExit.Enabled = True
        btnPrint.Enabled = True
        txtCust_Code.Enabled = True
        C1DFromDate.Enabled = True
        C1DToDate.Enabled = True
    End Sub

    Private Sub txtCust_Code_DoubleClick(sender As Object, e As EventArgs) Handles txtCust_Code.DoubleClick
        ' ## Look Customer File for Customer Code to Print List for
        LookCustomer()
    End Sub

    Private Sub txtCust_Code_KeyDown(sender As Object, e As KeyEventArgs) Handles txtCust_Code.KeyDown
        ' ## Look Customer File for Customer Code to Print List for
        If e.KeyCode = Keys.F5 Then
            e.Handled = True
            LookCustomer()
        End If
    End Sub

    Private Sub txtCust_Code_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles txtCust_Code.Validating
        ' ## Validate Customer Code entered
        Dim zCustCode As String = txtCust_Code.Text.ToString.ToUpper.Trim
        lblCustName.ResetText()

        ' An empty box is accepted and disables the unit box without clearing it. That is harmless
        ' because PrWorkOrderList ignores the unit whenever the customer is empty.
        If zCustCode.ToString.Length > 0 Then
            ' ## Check for less than 20 characters and fill in space
            If zCustCode.ToString.Length < 20 Then zCustCode = SysFunc.FillInSpace(zCustCode.ToString, 20)

            ' ## Find in Customer File
            If SysVar.TCustomerTable.Find("CUST_ID:" + SysFunc.PrepareStr(zCustCode.ToString), "CUSTOMER_CUSTID", False, False) = False Then
                ' ## Not on File, preset fields and Display message
                MsgBox("Customer Code NOT on File.", MsgBoxStyle.Critical, "Customer Code Validation")
                ' For a code not on file, the box and unit number are cleared. Setting e.Cancel
                ' keeps focus in the customer box.
                txtCust_Code.Clear()
                txtUnitNo.Enabled = False
                txtUnitNo.Clear()
                e.Cancel = True
            Else
                ' On a match, Find leaves the customer table on that record, so Company is read
                ' from it and the unit box is opened for entry.
                lblCustName.Text = DBFOpen.GetStrData(SysVar.TCustomerTable, "Company").ToString.Trim
                txtUnitNo.Enabled = True
                txtUnitNo.Clear()
            End If
        Else
            txtUnitNo.Enabled = False
        End If

        zCustCode = Nothing

    End Sub

    ''' <summary>
    ''' Builds the report content into Pdoc but does not generate it; the caller runs Generate and
    ''' Clear. It reads the date controls and both text boxes, and it leaves the work order table
    ''' unfiltered and on its first record when done.
    ''' </summary>
    Private Sub PrWorkOrderList()
        ' ## Print Work Order List to Preview or Printer
        Dim L As Int32 = 0
        Dim zName As String = ""
        Dim zCustCode As String = ""
        Dim zCustID As String = ""
        Dim zUnit As String = ""

        ' Non-empty values shorter than their width are run through FillInSpace, customer to 20
        ' and unit to 15, the same customer padding used when validating. Empty values stay empty
        ' and mean no filter on that field.
        zCustCode = txtCust_Code.Text.ToString.Trim
        If zCustCode.ToString.Length > 0 Then
            If zCustCode.ToString.Length < 20 Then zCustCode = SysFunc.FillInSpace(zCustCode.ToString, 20)
        End If

        zUnit = txtUnitNo.Text.ToString.Trim
        If zUnit.ToString.Length > 0 Then
            If zUnit.ToString.Length < 15 Then zUnit = SysFunc.FillInSpace(zUnit.ToString, 15)
        End If

        ' P becomes the page header repeated on every page, and Rp is the detail table added to
        ' the body.
        Dim P As New C1.C1Preview.RenderTable(Pdoc)
        Dim Rp As New C1.C1Preview.RenderTable(Pdoc)

        ' ## Set page layout
        Pdoc.PageLayout.PageSettings.Landscape = True
        Pdoc.PageLayout.PageSettings.BottomMargin = ".3in"
        Pdoc.PageLayout.PageSettings.TopMargin = ".3in"
        Pdoc.PageLayout.PageSettings.RightMargin = ".3in"
        Pdoc.PageLayout.PageSettings.LeftMargin = ".3in"
        Pdoc.Style.FontName = "Times New Roman"

        ' The system values table is moved to its first record because the report's company name
        ' is read from it.
        SysVar.TSysValueTable.First()  'Position on the First Record
        Pdoc.PageLayout.PageHeader = P
        P.Cols(0).SizingMode = C1.C1Preview.TableSizingModeEnum.Proportional
        P.Cols(1).SizingMode = C1.C1Preview.TableSizingModeEnum.Proportional
        P.Cols(2).SizingMode = C1.C1Preview.TableSizingModeEnum.Proportional
        P.Style.Spacing.Bottom = "2mm"
        P.Cols(0).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Left
        P.Cols(1).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Center
        P.Cols(2).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Right

        ' Header layout: row 0 holds the company name spanning all three columns. Row 1 holds
        ' date, title and page number. Row 2 holds the selected date range, also spanning three
        ' columns.
        P.Cells(0, 0).SpanCols = 3
        P.Cells(0, 0).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Center
        P.Cells(0, 0).Text = DBFOpen.GetStrData(SysVar.TSysValueTable, "Company").ToString.Trim
        P.Cells(0, 0).Style.FontSize = 12
        P.Cells(0, 0).Style.FontBold = True
        P.Cells(0, 0).Style.FontUnderline = True
        P.Cells(1, 0).Text = "Date: " & Format(Now.Date, "MMM dd, yyyy")
        P.Cells(1, 0).Style.FontSize = 10
        P.Cells(1, 0).Style.FontBold = True
        P.Cells(1, 1).Text = "WORK ORDER LIST"
        P.Cells(1, 1).Style.FontSize = 10
        P.Cells(1, 1).Style.FontBold = True
        ' [PageNo] and [PageCount] are tags the C1 preview engine fills in per page when the
        ' document is generated.
        P.Cells(1, 2).Text = "Page: [PageNo] of  [PageCount]"
        P.Cells(1, 2).Style.FontSize = 10
        P.Cells(1, 2).Style.FontBold = True

        P.Cells(2, 0).SpanCols = 3
        P.Cells(2, 0).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Center
        P.Cells(2, 0).Text = "From Work Order Date: " & Format(C1DFromDate.Value, "MMM dd, yyyy") & " TO: " & Format(C1DToDate.Value, "MMM dd, yyyy")
        P.Cells(2, 0).Style.FontSize = 10
        P.Cells(2, 0).Style.FontBold = True


        ' *** Rp is Detail SubReport
        L = 0
        ' Row 0 of Rp holds the column titles. Marking that one-row group as a page header repeats
        ' the titles at the top of each page the table runs onto.
        Rp.RowGroups(0, 1).PageHeader = True
        Rp.Cells(0, 0).Text = "CUSTOMER"
        Rp.Cells(0, 1).Text = "INVOICE #"
        Rp.Cells(0, 2).Text = "COST CENTER"
        Rp.Cells(0, 3).Text = "W/O DATE"
        Rp.Cells(0, 4).Text = "WORK ORDER"
        Rp.Cells(0, 5).Text = "UNIT #"
        Rp.Cells(0, 6).Text = "TOTAL"
        Rp.Cells(0, 7).Text = "GL CODE"
        ' Column widths add up to 10.4 and must fit across the landscape page between the .3in
        ' margins.
        Rp.Cols(0).Width = 3.1
        Rp.Cols(1).Width = 1.1
        Rp.Cols(2).Width = 1.0
        Rp.Cols(3).Width = 1.0
        Rp.Cols(4).Width = 0.9
        Rp.Cols(5).Width = 1.2
        Rp.Cols(6).Width = 1.0
        Rp.Cols(7).Width = 1.1
        Rp.Rows(0).Style.Font = New Font("TIMES NEW ROMAN", 10, FontStyle.Bold)
        Rp.Rows(0).Style.TextAlignVert = C1.C1Preview.AlignVertEnum.Center
        Rp.Rows(0).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Center
        Rp.Rows(0).Style.BackColor = Color.FromArgb(225, 225, 225)
        Rp.Cols(6).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Right

        ' L is the next free detail row. It starts at 1 because row 0 holds the titles.
        L = 1
        Dim zFilter1 As String = ""
        Dim zWorkOrd As Int64 = 0
        Dim zFromWODate As Date = C1DFromDate.Value
        Dim zToWODate As Date = C1DToDate.Value
        lblMsg.Visible = True
        lblMsg.Text = "Processing Work Order List..."
        lblMsg.Refresh()

        SysVar.TWOrderTable.ActiveIndex = "WORDER_UNITNO"
        ' Both ends of the range use only the date part, with From formatted by RetDBDateFormat
        ' and To by RetDBDateFormatTime.
        zFilter1 = "(ORDDATE >= '" + SysFunc.RetDBDateFormat(zFromWODate.Date) + "' AND ORDDATE <= '" + SysFunc.RetDBDateFormatTime(zToWODate.Date) + "')"

        ' The customer condition, and the unit condition only when a customer is given, are ANDed
        ' ahead of the date range. With no customer, the unit box is ignored.
        If zCustCode.ToString.Trim.Length > 0 Then
            If zUnit.ToString.Length > 0 Then
                zFilter1 = "CUST_ID = " + SysFunc.PrepareStr(zCustCode.ToString) + " AND " + " UNITNO = " + SysFunc.PrepareStr(zUnit.ToString) + " AND " + zFilter1.ToString
            Else
                zFilter1 = "CUST_ID = " + SysFunc.PrepareStr(zCustCode.ToString) + " AND " + zFilter1.ToString
            End If
        End If

        SysVar.TWOrderTable.ActiveIndex = "WORDER_COMPANY"
        ' The filter is applied under the WORDER_COMPANY index, so detail rows follow that index's
        ' order.
        SysVar.TWOrderTable.SetFilter(zFilter1.ToString, True)

        SysVar.TWOrderTable.First()
        Do While SysVar.TWOrderTable.EndOfTable = False
            zWorkOrd = DBFOpen.GetInt64Data(SysVar.TWOrderTable, "OrderNum")
            zCustID = DBFOpen.GetStrData(SysVar.TWOrderTable, "Cust_ID").ToString.Trim
            lblMsg.Text = "Processing Customer: " + zCustID.ToString.Trim
            lblMsg.Refresh()
            ' The customer ID read from the order is trimmed for the status label, then re-padded
            ' to 20 for Find. If no customer matches, the name cell stays empty.
            zCustID = SysFunc.FillInSpace(zCustID.ToString, 20)
            zName = ""
            If SysVar.TCustomerTable.Find("CUST_ID:" + SysFunc.PrepareStr(zCustID.ToString), "CUSTOMER_CUSTID", False, False) = True Then
                zName = DBFOpen.GetStrData(SysVar.TCustomerTable, "Company").ToString.Trim + "  " + zCustID.ToString.Trim
            End If
            Rp.Cells(L, 0).Text = zName.ToString.Trim
            ' The "#" pattern prints the invoice number without separators; an invoice of 0
            ' formats as an empty string.
            Rp.Cells(L, 1).Text = Format(DBFOpen.GetInt64Data(SysVar.TWOrderTable, "Invoice"), "#########")
            Rp.Cells(L, 2).Text = DBFOpen.GetStrData(SysVar.TWOrderTable, "CostCenter").ToString.Trim

            ' A null order date prints as a blank cell instead of a formatted date.
            If SysVar.TWOrderTable.Get("OrdDate").IsNull = True Then
                Rp.Cells(L, 3).Text = " "
            Else
                Rp.Cells(L, 3).Text = Format(SysVar.TWOrderTable.Get("OrdDate").Value, "MMM dd, yyyy")
            End If
            Rp.Cells(L, 4).Text = CStr(zWorkOrd)
            Rp.Cells(L, 5).Text = DBFOpen.GetStrData(SysVar.TWOrderTable, "UnitNo").ToString.Trim
            ' The total is formatted as currency, so 1234.5 prints as $1,234.50.
            Rp.Cells(L, 6).Text = Format(DBFOpen.GetDoubleData(SysVar.TWOrderTable, "Total"), "$###,###,##0.00")
            Rp.Cells(L, 7).Text = DBFOpen.GetStrData(SysVar.TWOrderTable, "GLCode").ToString.Trim
            Rp.Rows(L).Style.Font = New Font("TIMES NEW ROMAN", 9, FontStyle.Regular)
            L = L + 1

            SysVar.TWOrderTable.Next()
        Loop

        ' Cell padding and the one-point black borders and grid lines apply to the whole table,
        ' titles and detail rows alike.
        Rp.CellStyle.FontSize = 9
        Rp.CellStyle.Padding.All = "1mm"
        Rp.Style.Borders.All = New C1.C1Preview.LineDef("1pt", Color.Black)
        Rp.Style.GridLines.All = New C1.C1Preview.LineDef("1pt", Color.Black)
        Rp.Style.GridLines.Horz = New C1.C1Preview.LineDef("1pt", Color.Black)
        Rp.Style.GridLines.Vert = New C1.C1Preview.LineDef("1pt", Color.Black)

        ' ** Detail Sub Report
        Pdoc.Body.Children.Add(Rp)

        Rp = Nothing
        P = Nothing
        L = 0
        zName = Nothing
        zCustCode = Nothing
        zCustID = Nothing
        zUnit = Nothing
        zFromWODate = Nothing
        zToWODate = Nothing
        lblMsg.Visible = False
        ' TWOrderTable is shared through SysVar, so the filter is removed and the table rewound
        ' for other code that reads it.
        SysVar.TWOrderTable.ResetFilter()
        SysVar.TWOrderTable.First()
        GC.Collect()
    End Sub

End Class
