' Builds a landscape report of non-void invoices in a date range, grouped by customer and then by
' unit number, with a subtotal row for each unit, a total row for each customer, and grand totals
' when no customer is chosen. The Preview and Print handlers check the dates, disable the inputs
' and call PrintInvoiceList, which fills the form's shared Pdoc document. The handlers then
' generate Pdoc, pass it to PreviewNew and clear it. The customer code comes from typing or from
' the LookCust dialog, which returns its choice through SysVar.iStrData. Validation of that code
' decides whether the unit number box is usable. PrintInvoiceList filters the shared
' SysVar.TInvoiceTable and resets that filter when it is done.
Imports C1.C1Preview

Public Class PrInvOutUnit
    ''' <summary>
    ''' SysVar.iStrData is set to a single space before the dialog opens. On OK its contents are
    ''' copied into the code box; on any other result the box keeps its earlier text.
    ''' </summary>
    Private Sub LookCustomer()
        SysVar.iStrData = " "
        Dim xForm As New LookCust(txtCust_Code.Text.ToString, "CUSTID")
        If xForm.ShowDialog = Windows.Forms.DialogResult.OK Then
            txtCust_Code.Text = SysVar.iStrData.ToString
        End If
        ' The dialog is disposed on both the OK and the cancel path.
        xForm.Dispose()
    End Sub

    ''' <summary>
    ''' Pdoc is the document that both the preview and print paths fill, so it is disposed only when
    ''' the form closes.
    ''' </summary>
    Private Sub PrInvOutUnit_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Pdoc.Dispose()
        GC.Collect()
    End Sub

    ''' <summary>
    ''' Enter is swallowed and replaced with a Tab keystroke, so the user moves through the fields
    ''' with Enter.
    ''' </summary>
    Private Sub PrInvOutUnit_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Windows.Forms.Keys.Enter Then
            e.Handled = True
            Windows.Forms.SendKeys.Send("{Tab}")
        End If
    End Sub

    ''' <summary>
    ''' The unit number box starts disabled and only becomes usable after a customer code passes
    ''' validation. The date range defaults to 30 days before today through today; both ends are
    ''' inclusive, so it covers 31 calendar days.
    ''' </summary>
    Private Sub PrInvOutUnit_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ToolTip.SetToolTip(btnExit, "Close and Exit Print Invoice List by Customer")
        ToolTip.SetToolTip(btnPrint, "Print Invoice List by Customer directly to Printer")
        ToolTip.SetToolTip(btnPreview, "Preview Invoice List by Customer")
        ToolTip.SetToolTip(ChkBadDebt, "Check - to include invoices marked as bad debt")
        ToolTip.SetToolTip(C1DFromDate, "Enter From Invoice Date to Select Invoices from")
        ToolTip.SetToolTip(C1DToDate, "Enter TO Invoice Date to Select Invoices to")
        ToolTip.SetToolTip(txtCust_Code, "Enter Customer Code - Press F5 or Double Click to Search / Browse Customer list")
        ToolTip.SetToolTip(txtUnitNo, "Enter Customer Unit Number to print for.")

        txtCust_Code.Clear()
        txtUnitNo.Clear()

        txtCust_Code.CharacterCasing = CharacterCasing.Upper
        txtUnitNo.CharacterCasing = CharacterCasing.Upper
        txtUnitNo.Enabled = False
        ChkBadDebt.Checked = False
        C1DFromDate.Value = DateAdd(DateInterval.Day, -30, Now.Date)
        C1DToDate.Value = Now.Date

        Cursor.Current = Cursors.Default

    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    Private Sub btnPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPreview.Click
        ' Both dates must be present, and From must not be after To. Only the Date parts are
        ' compared, so the same day on both ends passes.
        If C1DToDate.ValueIsDbNull Then
            MsgBox("Error in To Invoice Date!", MsgBoxStyle.OkOnly, "TO Invoice Date Validation")
            Exit Sub
        End If

        If C1DFromDate.ValueIsDbNull Then
            MsgBox("Error in From Invoice Date!", MsgBoxStyle.OkOnly, "From Invoice Date Validation")
            Exit Sub
        End If

        Dim xDateF As Date = CDate(C1DFromDate.Value)
        Dim xDateT As Date = CDate(C1DToDate.Value)
        If xDateF.Date > xDateT.Date Then
            MsgBox("Error in Invoice Date Range!", MsgBoxStyle.OkOnly, "Invoice Date Range Validation")
            Exit Sub
        End If

        xDateF = Nothing
        xDateT = Nothing

        Cursor.Current = Cursors.WaitCursor

        ' These inputs feed PrintInvoiceList's filter and headings, and they stay disabled until
        ' the preview dialog has closed.
        btnPreview.Enabled = False
        btnExit.Enabled = False
        btnPrint.Enabled = False
        txtCust_Code.Enabled = False
        C1DFromDate.Enabled = False
        C1DToDate.Enabled = False

        PrintInvoiceList()

        ' PrintInvoiceList appends a new table to Pdoc.Body on each run. Pdoc.Clear after the
        ' preview means the next run starts from an empty document instead of stacking a second
        ' table under the first.
        Pdoc.Generate()
        Dim xPreview As New PreviewNew(Pdoc, "Print Invoice List by Customer", False)
        xPreview.ShowDialog(Me)
        xPreview.Dispose()
        Pdoc.Clear()
        GC.Collect()

        btnPreview.Enabled = True
        btnExit.Enabled = True
        btnPrint.Enabled = True
        txtCust_Code.Enabled = True
        C1DFromDate.Enabled = True
        C1DToDate.Enabled = True

        Cursor.Current = Cursors.Default
    End Sub

    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        ' This is the same validation and report build as the preview path. The difference is that
        ' PreviewNew gets True as its third argument and is opened with Show instead of
        ' ShowDialog.
        If C1DToDate.ValueIsDbNull Then
            MsgBox("Error in To Invoice Date!", MsgBoxStyle.OkOnly, "TO Invoice Date Validation")
            Exit Sub
        End If

        If C1DFromDate.ValueIsDbNull Then
            MsgBox("Error in From Invoice Date!", MsgBoxStyle.OkOnly, "From Invoice Date Validation")
            Exit Sub
        End If

        Dim xDateF As Date = CDate(C1DFromDate.Value)
        Dim xDateT As Date = CDate(C1DToDate.Value)
        If xDateF.Date > xDateT.Date Then
            MsgBox("Error in Invoice Date Range!", MsgBoxStyle.OkOnly, "Invoice Date Range Validation")
            Exit Sub
        End If

        xDateF = Nothing
        xDateT = Nothing

        Cursor.Current = Cursors.WaitCursor

        btnPreview.Enabled = False
        btnExit.Enabled = False
        btnPrint.Enabled = False
        txtCust_Code.Enabled = False
        C1DFromDate.Enabled = False
        C1DToDate.Enabled = False

        Cursor.Current = Cursors.WaitCursor

        PrintInvoiceList()

        Pdoc.Generate()
        Dim xPreview As New PreviewNew(Pdoc, "Print Invoice List by Customer", True)
        xPreview.Show(Me)
        xPreview.Dispose()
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
    ''' Double-click and F5 both open the same customer lookup.
    ''' </summary>
    Private Sub txtCust_Code_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCust_Code.DoubleClick
        LookCustomer()
    End Sub

    Private Sub txtCust_Code_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCust_Code.KeyDown
        If e.KeyCode = Windows.Forms.Keys.F5 Then
            e.Handled = True
            LookCustomer()
        End If
    End Sub

    ''' <summary>
    ''' The typed code is trimmed and upper-cased, then looked up in the customer table through the
    ''' CUSTOMER_CUSTID index. If it is found, the company name is shown and the unit box is enabled
    ''' and emptied. If it is not found, the code is cleared and e.Cancel keeps focus in the box. An
    ''' empty code is accepted and disables the unit box; PrintInvoiceList then reports all
    ''' customers.
    ''' </summary>
    Private Sub txtCust_Code_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtCust_Code.Validating
        Dim xCustId As String = txtCust_Code.Text.ToString.ToUpper.Trim

        lblCustName.ResetText()
        If xCustId.ToString.Length > 0 Then
            ' Codes shorter than 20 characters go through FillInSpace with width 20 before the
            ' Find. PrintInvoiceList treats its filter value the same way, so both searches use
            ' the same key form.
            If xCustId.ToString.Length < 20 Then xCustId = FillInSpace(xCustId.ToString, 20)
            If SysVar.TCustomerTable.Find("CUST_ID:" & PrepareStr(xCustId.ToString), "CUSTOMER_CUSTID", False, False) Then
                lblCustName.Text = GetStrData(SysVar.TCustomerTable, "Company").ToString.Trim
                txtUnitNo.Enabled = True
                txtUnitNo.Clear()
            Else
                MsgBox("Customer Code NOT on File.", MsgBoxStyle.Critical, "Customer Code Validation")
                txtCust_Code.Clear()
                txtUnitNo.Enabled = False
                txtUnitNo.Clear()
                e.Cancel = True
            End If
        Else
            txtUnitNo.Enabled = False
        End If

        xCustId = Nothing
    End Sub

    ''' <summary>
    ''' Totals are kept at three levels: xTCustomer for the current unit, xCustomer for the current
    ''' customer and xGTotal for the whole report. Each unit's totals are added into its customer's,
    ''' and each customer's into the grand totals.
    ''' </summary>
    Private Sub PrintInvoiceList()
        Dim ir, ix As Integer
        Dim xDetail, xCustId, xCurCustId, xUnitNo, xCurUnitNo As String
        ' Arrays declared with bound 8 hold slots 0 to 8, and only 1 to 8 are used. The slots are
        ' 1 parts, 2 labour, 3 sub-total, 4 GST, 5 PST, 6 total, 7 balance and 8 running
        ' outstanding.
        Dim xCustomer(8), xTCustomer(8), xGTotal(8) As Double
        Dim xInvoice As Long
        Dim bHCust, xContinue As Boolean

        xCustId = txtCust_Code.Text.ToString.Trim
        ' The customer code is padded to 20 and the unit number to 15 through FillInSpace, but
        ' only when each is non-empty and shorter than that width. Empty values stay empty, and
        ' the rest of the method treats empty as "not selected".
        If xCustId.ToString.Length > 0 And xCustId.ToString.Length < 20 Then xCustId = FillInSpace(xCustId.ToString, 20)
        xUnitNo = txtUnitNo.Text.ToString.Trim
        If xUnitNo.ToString.Length > 0 And xUnitNo.ToString.Length < 15 Then xUnitNo = FillInSpace(xUnitNo.ToString, 15)

        ' RT1 becomes the page header and is repeated on every page. rt holds the invoice rows and
        ' is added to the body at the end.
        Dim RT1 As New C1.C1Preview.RenderTable(Pdoc)

        Dim rt As New C1.C1Preview.RenderTable(Pdoc)

        Pdoc.PageLayout.PageSettings.Landscape = True
        Pdoc.PageLayout.PageSettings.BottomMargin = ".3in"
        Pdoc.PageLayout.PageSettings.TopMargin = ".3in"
        Pdoc.PageLayout.PageSettings.RightMargin = ".3in"
        Pdoc.PageLayout.PageSettings.LeftMargin = ".3in"
        'Set the default font for the report
        Pdoc.Style.FontName = "Times New Roman"
        'Define the Page Headers
        SysVar.TSysValueTable.First()
        Pdoc.PageLayout.PageHeader = RT1

        RT1.Cols(0).SizingMode = TableSizingModeEnum.Auto
        RT1.Cols(1).SizingMode = TableSizingModeEnum.Auto
        RT1.Cols(2).SizingMode = TableSizingModeEnum.Auto
        RT1.Style.Spacing.Bottom = "2mm"

        RT1.Cols(0).Style.TextAlignHorz = AlignHorzEnum.Left
        RT1.Cols(1).Style.TextAlignHorz = AlignHorzEnum.Center
        RT1.Cols(2).Style.TextAlignHorz = AlignHorzEnum.Right

        RT1.Cells(0, 0).SpanCols = 3
        RT1.Cells(0, 0).Style.TextAlignHorz = AlignHorzEnum.Center
        RT1.Cells(0, 0).Text = GetStrData(SysVar.TSysValueTable, "Company").ToString.Trim
        RT1.Cells(0, 0).Style.FontSize = 12
        RT1.Cells(0, 0).Style.FontBold = True
        RT1.Cells(0, 0).Style.FontUnderline = True

        RT1.Cells(1, 0).Text = "Date: " & Format(Now.Date, "MMM dd, yyyy")
        RT1.Cells(1, 0).Style.FontSize = 10
        RT1.Cells(1, 0).Style.FontBold = True
        RT1.Cells(1, 1).Text = "OUTSTANDING INVOICE LIST BY CUSTOMER"
        RT1.Cells(1, 1).Style.FontSize = 10
        RT1.Cells(1, 1).Style.FontBold = True
        ' C1Preview replaces [PageNo] and [PageCount] with page numbers when the document is
        ' generated.
        RT1.Cells(1, 2).Text = "Page: [PageNo] of  [PageCount]"
        RT1.Cells(1, 2).Style.FontSize = 10
        RT1.Cells(1, 2).Style.FontBold = True

        RT1.Cells(2, 0).SpanCols = 3
        RT1.Cells(2, 0).Style.TextAlignHorz = AlignHorzEnum.Center
        RT1.Cells(2, 0).Text = "From Invoice Date: " & Format(C1DFromDate.Value, "MMM dd, yyyy") & " TO: " & Format(C1DToDate.Value, "MMM dd, yyyy")
        RT1.Cells(2, 0).Style.FontSize = 10
        RT1.Cells(2, 0).Style.FontBold = True

        ir = 0
        ' The first row of rt, which holds the column headings, is marked as a page header so it
        ' repeats at the top of each page.
        rt.RowGroups(0, 1).PageHeader = True

        rt.Cells(0, 0).Text = "INV. DATE"
        rt.Cells(0, 1).Text = "INVOICE"
        rt.Cells(0, 2).Text = "UNIT #"
        rt.Cells(0, 3).Text = "PARTS"
        ' The labour heading spelling depends on RetIsItUS. The two tax headings come from
        ' GetTaxText for the To date and from iPstText.
        rt.Cells(0, 4).Text = IIf(RetIsItUS(), "LABOR", "LABOUR")
        rt.Cells(0, 5).Text = "SUB-TOTAL"
        rt.Cells(0, 6).Text = GetTaxText("GST", CDate(C1DToDate.Text).Date).ToString.Trim
        rt.Cells(0, 7).Text = iPstText.ToString.Trim
        rt.Cells(0, 8).Text = "TOTAL"
        rt.Cells(0, 9).Text = "BALANCE"
        rt.Cells(0, 10).Text = "OUTSTANDING"

        rt.Cols(0).Width = 0.9
        rt.Cols(1).Width = 0.8
        rt.Cols(2).Width = 1.1
        rt.Cols(3).Width = 1
        rt.Cols(4).Width = 1
        rt.Cols(5).Width = 1.1
        rt.Cols(6).Width = 0.9
        rt.Cols(7).Width = 0.9
        rt.Cols(8).Width = 1.1
        rt.Cols(9).Width = 1.1
        rt.Cols(10).Width = 1.1

        rt.Rows(0).Style.Font = New Font("TIMES NEW ROMAN", 8, FontStyle.Bold)
        rt.Rows(0).Style.TextAlignVert = C1.C1Preview.AlignVertEnum.Center
        rt.Rows(0).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Center
        rt.Rows(0).Style.BackColor = Color.FromArgb(225, 225, 225)

        rt.Cols(3).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Right
        rt.Cols(4).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Right
        rt.Cols(5).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Right
        rt.Cols(6).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Right
        rt.Cols(7).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Right
        rt.Cols(8).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Right
        rt.Cols(9).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Right
        rt.Cols(10).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Right

        ' Data rows start at 1 because row 0 holds the headings; ir always points at the next
        ' empty row.
        ir = 1
        xInvoice = Nothing
        Dim xDateF, xDateT As Date
        xDateF = C1DFromDate.Value
        xDateT = C1DToDate.Value

        For ix = 1 To 8
            xGTotal(ix) = 0
        Next ix

        lblMsg.Visible = True
        lblMsg.Text = "Processing Invoice List..."
        lblMsg.Refresh()

        'Go thru the table applying the filter on it!
        SysVar.TInvoiceTable.ActiveIndex = "INVOICE_UNITCUST"
        ' Both ends of the date range are inclusive. The To date goes through RetDBDateFormatTime
        ' and the From date through RetDBDateFormat. With a customer code, a CUST_ID test is put
        ' in front, plus UNITNO when a unit is given. A unit number without a customer adds
        ' nothing. VOID = False is appended in every case.
        xDetail = "(INVDATE >= '" & RetDBDateFormat(xDateF.Date) & "' AND INVDATE <= '" & RetDBDateFormatTime(xDateT.Date) & "')"
        If xCustId.ToString.Trim.Length > 0 Then
            If xUnitNo.ToString.Length > 0 Then
                xDetail = "CUST_ID = " & PrepareStr(xCustId.ToString) & " AND  UNITNO = " & PrepareStr(xUnitNo.ToString) & " AND " & xDetail.ToString
            Else
                xDetail = "CUST_ID = " & PrepareStr(xCustId.ToString) & " AND " & xDetail.ToString
            End If
        End If
        xDetail = xDetail.ToString & " AND VOID = False"

        'Filter on the INVOICE Table!
        SysVar.TInvoiceTable.ActiveIndex = "INVOICE_UNITCUST"
        ' The grouping loops below expect rows with the same Cust_Id and UnitNo to be adjacent,
        ' which depends on the INVOICE_UNITCUST index order. With any other order, one customer or
        ' unit would show up as several groups.
        SysVar.TInvoiceTable.SetFilter(xDetail.ToString, True)
        SysVar.TInvoiceTable.First()

        ' There are three nested loops: customer, unit within the customer, and invoice within the
        ' unit. Only the innermost loop calls Next, and every loop condition rechecks EndOfTable.
        ' Each record is therefore passed over once, and a change of Cust_Id or UnitNo closes the
        ' inner groups.
        Do While SysVar.TInvoiceTable.EndOfTable = False
            For ix = 1 To 8
                xCustomer(ix) = 0
            Next ix

            ' bHCust delays the customer heading row until the first invoice that is actually
            ' listed. If every invoice of a customer is excluded as bad debt, no heading is
            ' written, but its unit and customer total rows are still written with zeros.
            bHCust = False
            xCurCustId = GetStrData(SysVar.TInvoiceTable, "Cust_Id").ToString

            Do While GetStrData(SysVar.TInvoiceTable, "Cust_Id").ToString = xCurCustId.ToString And SysVar.TInvoiceTable.EndOfTable = False
                For ix = 1 To 8
                    xTCustomer(ix) = 0
                Next ix
                xCurUnitNo = GetStrData(SysVar.TInvoiceTable, "UNITNO").ToString

                Do While GetStrData(SysVar.TInvoiceTable, "Cust_Id").ToString = xCurCustId.ToString And GetStrData(SysVar.TInvoiceTable, "UnitNo").ToString = xCurUnitNo.ToString And SysVar.TInvoiceTable.EndOfTable = False
                    xContinue = True
                    ' Bad debt invoices are skipped unless the checkbox is ticked. A skipped
                    ' record is still advanced past by the Next below and adds nothing to any
                    ' total.
                    If ChkBadDebt.Checked = False Then
                        If GetBooleanData(SysVar.TInvoiceTable, "BadDebt") Then xContinue = False
                    End If
                    If xContinue Then
                        xInvoice = GetInt64Data(SysVar.TInvoiceTable, "Invoice")
                        ' The customer heading is one grey row spanning all 11 columns. It holds
                        ' the company name and code, the unit number when both customer and unit
                        ' were chosen, the contact if there is one, and the three phone numbers.
                        If bHCust = False Then
                            bHCust = True
                            lblMsg.Text = "Processing Customer: " & xCurCustId.ToString.Trim
                            lblMsg.Refresh()
                            rt.Cells(ir, 0).Style.Font = New Font("TIMES NEW ROMAN", 9, FontStyle.Bold)
                            rt.Rows(ir).Style.BackColor = Color.FromArgb(225, 225, 225)
                            rt.Cells(ir, 0).SpanCols = 11
                            xDetail = ""
                            If SysVar.TCustomerTable.Find("CUST_ID:" & PrepareStr(xCurCustId.ToString), "CUSTOMER_CUSTID", False, False) Then
                                xDetail = GetStrData(SysVar.TCustomerTable, "Company").ToString.Trim & "  " & xCurCustId.ToString.Trim
                            End If
                            If xCustId.ToString.Trim.Length > 0 And xUnitNo.ToString.Length > 0 Then xDetail = xDetail.ToString & "   UNIT #: " & xUnitNo.ToString.Trim
                            If GetStrData(SysVar.TCustomerTable, "Contact").ToString.Trim.Length > 0 Then xDetail = xDetail.ToString & "   " & GetStrData(SysVar.TCustomerTable, "Contact").ToString.Trim
                            xDetail = xDetail.ToString & "   TELEPHONE: " & ReturnPhoneFormat(GetStrData(SysVar.TCustomerTable, "Phone").ToString) & "   FAX: " & ReturnPhoneFormat(GetStrData(SysVar.TCustomerTable, "Fax").ToString) & "   CELL: " & ReturnPhoneFormat(GetStrData(SysVar.TCustomerTable, "CellNo").ToString)

                            rt.Cells(ir, 0).Text = xDetail.ToString
                            ir = ir + 1
                        End If
                        ' A null invoice date prints as a blank cell.
                        If SysVar.TInvoiceTable.Get("InvDate").IsNull Then
                            rt.Cells(ir, 0).Text = " "
                        Else
                            rt.Cells(ir, 0).Text = Format(SysVar.TInvoiceTable.Get("InvDate").Value, "MMM dd, yyyy")
                        End If

                        rt.Cells(ir, 1).Text = xInvoice
                        rt.Cells(ir, 2).Text = GetStrData(SysVar.TInvoiceTable, "UnitNo").ToString.Trim
                        rt.Cells(ir, 3).Text = Format(GetDoubleData(SysVar.TInvoiceTable, "Parts"), "$###,###,##0.00")
                        rt.Cells(ir, 4).Text = Format(GetDoubleData(SysVar.TInvoiceTable, "Labour"), "$###,###,##0.00")
                        rt.Cells(ir, 5).Text = Format(GetDoubleData(SysVar.TInvoiceTable, "SubTot"), "$###,###,##0.00")
                        rt.Cells(ir, 6).Text = Format(GetDoubleData(SysVar.TInvoiceTable, "Gst"), "$###,###,##0.00")
                        rt.Cells(ir, 7).Text = Format(GetDoubleData(SysVar.TInvoiceTable, "Pst"), "$###,###,##0.00")
                        rt.Cells(ir, 8).Text = Format(GetDoubleData(SysVar.TInvoiceTable, "Total"), "$###,###,##0.00")
                        rt.Cells(ir, 9).Text = Format(GetDoubleData(SysVar.TInvoiceTable, "Outstand"), "$###,###,##0.00")

                        ' Slots 7 and 8 both add the same OutStand amount. Slot 8 is printed on
                        ' every row, so column 10 is a running balance within the unit. For
                        ' example, balances of 100.00 and 50.25 show 100.00 then 150.25 in column
                        ' 10. Rounding each sum to 2 places after every add stops floating-point
                        ' drift from building up.
                        xTCustomer(1) = xTCustomer(1) + GetDoubleData(SysVar.TInvoiceTable, "Parts")
                        xTCustomer(2) = xTCustomer(2) + GetDoubleData(SysVar.TInvoiceTable, "Labour")
                        xTCustomer(3) = xTCustomer(3) + GetDoubleData(SysVar.TInvoiceTable, "SubTot")
                        xTCustomer(4) = xTCustomer(4) + GetDoubleData(SysVar.TInvoiceTable, "Gst")
                        xTCustomer(5) = xTCustomer(5) + GetDoubleData(SysVar.TInvoiceTable, "Pst")
                        xTCustomer(6) = xTCustomer(6) + GetDoubleData(SysVar.TInvoiceTable, "Total")
                        xTCustomer(7) = xTCustomer(7) + GetDoubleData(SysVar.TInvoiceTable, "OutStand")
                        xTCustomer(8) = xTCustomer(8) + GetDoubleData(SysVar.TInvoiceTable, "OutStand")
                        For ix = 1 To 8
                            xTCustomer(ix) = Math.Round(xTCustomer(ix), 2)
                        Next ix
                        rt.Cells(ir, 10).Text = Format(xTCustomer(8), "$###,###,##0.00")
                        rt.Rows(ir).Style.Font = New Font("TIMES NEW ROMAN", 8, FontStyle.Regular)
                        ir = ir + 1
                    End If
                    SysVar.TInvoiceTable.Next()
                Loop

                ' After each unit group, a bold row spanning the first three columns shows that
                ' unit's totals. At this point slots 7 and 8 are equal.
                rt.Cells(ir, 0).SpanCols = 3
                rt.Rows(ir).Style.Font = New Font("TIMES NEW ROMAN", 8, FontStyle.Bold)
                rt.Cells(ir, 0).Text = " CUSTOMER UNIT TOTALS:"
                rt.Cells(ir, 3).Text = Format(xTCustomer(1), "$###,###,##0.00")
                rt.Cells(ir, 4).Text = Format(xTCustomer(2), "$###,###,##0.00")
                rt.Cells(ir, 5).Text = Format(xTCustomer(3), "$###,###,##0.00")
                rt.Cells(ir, 6).Text = Format(xTCustomer(4), "$###,###,##0.00")
                rt.Cells(ir, 7).Text = Format(xTCustomer(5), "$###,###,##0.00")
                rt.Cells(ir, 8).Text = Format(xTCustomer(6), "$###,###,##0.00")
                rt.Cells(ir, 9).Text = Format(xTCustomer(7), "$###,###,##0.00")
                rt.Cells(ir, 10).Text = Format(xTCustomer(8), "$###,###,##0.00")
                ir = ir + 1

                ' The unit totals are added into the customer totals and rounded again to 2
                ' places.
                For ix = 1 To 8
                    xCustomer(ix) = xCustomer(ix) + xTCustomer(ix)
                    xCustomer(ix) = Math.Round(xCustomer(ix), 2)
                Next ix
            Loop

            ' An empty full-width row separates the unit rows from the customer totals row.
            rt.Cells(ir, 0).SpanCols = 11
            ir = ir + 1
            rt.Cells(ir, 0).SpanCols = 3
            rt.Rows(ir).Style.Font = New Font("TIMES NEW ROMAN", 8, FontStyle.Bold)
            rt.Cells(ir, 0).Text = " CUSTOMER TOTALS:"
            rt.Cells(ir, 3).Text = Format(xCustomer(1), "$###,###,##0.00")
            rt.Cells(ir, 4).Text = Format(xCustomer(2), "$###,###,##0.00")
            rt.Cells(ir, 5).Text = Format(xCustomer(3), "$###,###,##0.00")
            rt.Cells(ir, 6).Text = Format(xCustomer(4), "$###,###,##0.00")
            rt.Cells(ir, 7).Text = Format(xCustomer(5), "$###,###,##0.00")
            rt.Cells(ir, 8).Text = Format(xCustomer(6), "$###,###,##0.00")
            rt.Cells(ir, 9).Text = Format(xCustomer(7), "$###,###,##0.00")
            rt.Cells(ir, 10).Text = Format(xCustomer(8), "$###,###,##0.00")
            ir = ir + 1

            ' The customer totals are rolled into the grand totals, and a grey empty row is left
            ' as a gap before the next customer.
            For ix = 1 To 8
                xGTotal(ix) = xGTotal(ix) + xCustomer(ix)
                xGTotal(ix) = Math.Round(xGTotal(ix), 2)
            Next ix
            rt.Rows(ir).Style.BackColor = Color.FromArgb(225, 225, 225)
            ir = ir + 1
            bHCust = False
            ' When a customer code was given, the filter already holds only that customer, so the
            ' loop stops after its first group.
            If xCustId.ToString.Trim.Length > 0 Then Exit Do
        Loop

        ' Grand totals are written only when all customers were reported. With a single customer
        ' they would repeat the customer totals.
        If xCustId.ToString.Trim.Length = 0 Then
            rt.Cells(ir, 0).SpanCols = 11
            ir = ir + 1
            rt.Rows(ir).Style.Font = New Font("TIMES NEW ROMAN", 8, FontStyle.Bold)
            rt.Cells(ir, 0).SpanCols = 3
            rt.Cells(ir, 0).Text = " GRAND TOTALS:"
            rt.Cells(ir, 3).Text = Format(xGTotal(1), "$###,###,##0.00")
            rt.Cells(ir, 4).Text = Format(xGTotal(2), "$###,###,##0.00")
            rt.Cells(ir, 5).Text = Format(xGTotal(3), "$###,###,##0.00")
            rt.Cells(ir, 6).Text = Format(xGTotal(4), "$###,###,##0.00")
            rt.Cells(ir, 7).Text = Format(xGTotal(5), "$###,###,##0.00")
            rt.Cells(ir, 8).Text = Format(xGTotal(6), "$###,###,##0.00")
            rt.Cells(ir, 9).Text = Format(xGTotal(7), "$###,###,##0.00")
            rt.Cells(ir, 10).Text = Format(xGTotal(8), "$###,###,##0.00")
            ir = ir + 1
        End If

        ' These styles are set after all cells are filled and apply to the whole table.
        rt.CellStyle.FontSize = 9
        rt.CellStyle.Padding.All = "1mm"

        rt.Style.Borders.All = New LineDef("1pt", Color.Black)
        rt.Style.GridLines.All = New LineDef("1pt", Color.Black)
        rt.Style.GridLines.Horz = New LineDef("1pt", Color.Black)
        rt.Style.GridLines.Vert = New LineDef("1pt", Color.Black)

        ' The table is appended to Pdoc.Body. The callers still have to Generate and later Clear
        ' Pdoc.
        Pdoc.Body.Children.Add(rt)

        rt = Nothing
        RT1 = Nothing

        ir = Nothing
        xDetail = Nothing
        xCustId = Nothing
        xCurCustId = Nothing
        xUnitNo = Nothing
        xCustomer = Nothing
        xGTotal = Nothing
        xTCustomer = Nothing
        xInvoice = Nothing
        ix = Nothing
        bHCust = Nothing
        xContinue = Nothing
        xCurUnitNo = Nothing
        xDateF = Nothing
        xDateT = Nothing
        lblMsg.Visible = False

        'Reset table pointers and filter!
        SysVar.TInvoiceTable.ResetFilter()
        SysVar.TInvoiceTable.First()

        GC.Collect()
    End Sub
End Class
