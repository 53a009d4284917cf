' Builds a landscape report of invoices grouped by GL code for a date range and hands it to a
' preview window. Load fills the GL code list from the GL code table and defaults the range to the
' last 30 days. Preview and Print both check the dates, lock the controls and call
' PrintInvoiceList to fill Pdoc. They then call Generate, pass Pdoc to PreviewNew and Clear it so
' the next run starts from an empty document. PrintInvoiceList filters the shared invoice table
' and walks it in GL code index order, writing a heading, detail rows and a subtotal for each
' code, plus grand totals when no single code is chosen.
Imports C1.C1Preview

Public Class PrInvByGl

#Region "   Form Level Variables"

    ''' <summary>
    ''' Fills the GL code combo with a title row, then a blank row of 10 and 40 spaces at index 0,
    ''' then one row per GL code in index order. The blank row is what lets Load select "all codes"
    ''' by default.
    ''' </summary>
    Private Sub LoadGLCode()

        C1CGLCode.AddItemTitles("GL CODE;DESCRIPTION")
        C1CGLCode.AddItem(Space(10) & ";" & Space(40))

        ' The index is set before First so the list comes out in GCODE_GLCODE order; the shared
        ' table is left on that index and at end of table afterwards.
        SysVar.TGCodeTable.ActiveIndex = "GCODE_GLCODE"
        SysVar.TGCodeTable.First()

        Do While Not SysVar.TGCodeTable.EndOfTable

            C1CGLCode.AddItem(DBFOpen.GetStrData(SysVar.TGCodeTable, "GlCode").ToString & ";" & DBFOpen.GetStrData(SysVar.TGCodeTable, "Descript").ToString)
            SysVar.TGCodeTable.Next()

        Loop

    End Sub

#End Region

#Region "   Form Events"

#Region "   Form Closing Event"

    ''' <summary>
    ''' Pdoc is disposed here, so nothing may generate a report after the form starts closing.
    ''' </summary>
    Private Sub PrInvByGl_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        'Release Our Resources:
        Pdoc.Dispose()
        GC.Collect()

        Exit Sub

    End Sub

#End Region

#Region "   Form Key Down Event"

    ''' <summary>
    ''' Turns Enter into Tab so Enter moves to the next control; a form-level KeyDown only sees keys
    ''' typed into child controls when the form's KeyPreview is on.
    ''' </summary>
    Private Sub PrInvByGl_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        If e.KeyCode = Keys.Enter Then

            e.Handled = True
            SendKeys.Send("{Tab}")

            Exit Sub

        End If

        Exit Sub

    End Sub

#End Region

#Region "   Form Load Event"

    Private Sub PrInvByGl_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ToolTip.SetToolTip(Me.btnExit, "Close and Exit Print Invoice List by GL Code")
        ToolTip.SetToolTip(Me.btnPrint, "Print Invoice List by GL Code directly to Printer")
        ToolTip.SetToolTip(Me.btnPreview, "Preview Invoice List by GL Code")

        ToolTip.SetToolTip(Me.ChkBadDebt, "Check - to include invoices marked as bad debt")
        ToolTip.SetToolTip(Me.C1DFromDate, "Enter From Invoice Date to Select Invoices from")
        ToolTip.SetToolTip(Me.C1DToDate, "Enter TO Invoice Date to Select Invoices to")
        ToolTip.SetToolTip(Me.C1CGLCode, "Select GL Code or leave Blank for all")
        ToolTip.SetToolTip(Me.txtUnitNo, "Enter Customer Unit Number to print for.")

        ' Must run before SelectedIndex is set below, because index 0 is the blank row added by
        ' LoadGLCode.
        LoadGLCode()

        txtUnitNo.Clear()
        txtUnitNo.CharacterCasing = CharacterCasing.Upper
        ' The unit box is cleared and disabled and nothing in this form enables it, so
        ' PrintInvoiceList normally sees an empty unit number and applies no unit filter.
        txtUnitNo.Enabled = False

        ChkBadDebt.Checked = False

        ' The From date defaults to today minus 30 days and the To date to today, both without a
        ' time part.
        C1DFromDate.Value = CDate(DateAdd(DateInterval.Day, -30, System.DateTime.Now.Date))
        C1DToDate.Value = System.DateTime.Now.Date

        ' Selecting the blank row leaves the combo text empty, which PrintInvoiceList treats as
        ' "all GL codes" with grand totals.
        C1CGLCode.SelectedIndex = 0

        Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default

        Exit Sub

    End Sub

#End Region

#End Region

#Region "   Button Control Events"

#Region "   Exit Button Control"

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click

        Me.Close()

        Exit Sub

    End Sub

#End Region

#Region "   Preview Button Control"

    ''' <summary>
    ''' Checks the To date first, then the From date, so if both are empty only the To message
    ''' shows. Then it checks that From is not after To, comparing date parts only; an equal From
    ''' and To is accepted as a one-day range.
    ''' </summary>
    Private Sub btnPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPreview.Click

        Dim frmPreviewNew As PreviewNew

        If C1DToDate.ValueIsDbNull Then

            MsgBox("Error in To Invoice Date!", MsgBoxStyle.OkOnly, "TO Invoice Date Validation")

            Return

        ElseIf C1DFromDate.ValueIsDbNull Then

            MsgBox("Error in From Invoice Date!", MsgBoxStyle.OkOnly, "From Invoice Date Validation")

            Return

        End If

        Dim sFromDate As Date = CDate(C1DFromDate.Value)
        Dim sToDate As Date = CDate(C1DToDate.Value)

        If sFromDate.Date > sToDate.Date Then

            MsgBox("Error in Invoice Date Range!", MsgBoxStyle.OkOnly, "Invoice Date Range Validation")

            Return

        End If

        sFromDate = Nothing
        sToDate = Nothing

        'DISABLE buttons on our control screen.
        Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
        ' The selection controls are locked while Pdoc is filled and previewed so a second run
        ' cannot start against the same document.
        btnPreview.Enabled = False
        btnExit.Enabled = False
        btnPrint.Enabled = False
        C1CGLCode.Enabled = False
        C1DFromDate.Enabled = False
        C1DToDate.Enabled = False

        PrintInvoiceList()

        ' Generate lays out the pages so the [PageNo] and [PageCount] tags in the header resolve
        ' before the preview shows them.
        Pdoc.Generate()

        frmPreviewNew = New PreviewNew(Pdoc, "Print Invoice List by GL Code", False)
        ' ShowDialog blocks until the preview closes. Only then is Pdoc cleared, so the next run
        ' does not add a second table to the same body.
        frmPreviewNew.ShowDialog(Me)
        frmPreviewNew.Dispose()
        Pdoc.Clear()
        GC.Collect()

        'ENABLE the buttons on our select screen.
        btnPreview.Enabled = True
        btnExit.Enabled = True
        btnPrint.Enabled = True
        C1CGLCode.Enabled = True
        C1DFromDate.Enabled = True
        C1DToDate.Enabled = True
        Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default

        Exit Sub

    End Sub

#End Region

#Region "   Print Button Control"

    ''' <summary>
    ''' Same validation and locking as the preview path. This one passes True to PreviewNew and uses
    ''' non-modal Show, so the lines after it run without waiting for the window.
    ''' </summary>
    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click

        Dim frmPreviewNew As PreviewNew

        'Validate Dates 1st:
        If C1DToDate.ValueIsDbNull Then

            MsgBox("Error in To Invoice Date!", MsgBoxStyle.OkOnly, "TO Invoice Date Validation")

            Return

        ElseIf C1DFromDate.ValueIsDbNull Then

            MsgBox("Error in From Invoice Date!", MsgBoxStyle.OkOnly, "From Invoice Date Validation")

            Return

        End If

        Dim sFromDate As Date = CDate(C1DFromDate.Value)
        Dim sToDate As Date = CDate(C1DToDate.Value)

        If sFromDate.Date > sToDate.Date Then

            MsgBox("Error in Invoice Date Range!", MsgBoxStyle.OkOnly, "Invoice Date Range Validation")

            Return

        End If

        sFromDate = Nothing
        sToDate = Nothing

        'DISABLE buttons on our control screen.
        Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
        btnPreview.Enabled = False
        btnExit.Enabled = False
        btnPrint.Enabled = False
        C1CGLCode.Enabled = False
        C1DFromDate.Enabled = False
        C1DToDate.Enabled = False

        Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

        PrintInvoiceList()

        Pdoc.Generate()

        frmPreviewNew = New PreviewNew(Pdoc, "Print Invoice List by GL Code", True)
        frmPreviewNew.Show(Me)
        frmPreviewNew.Dispose()
        Pdoc.Clear()
        GC.Collect()

        ' Focus is put back on this form once the preview window has been shown and disposed.
        Me.Focus()
        Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default

        'ENABLE the buttons on our select screen.
        btnPreview.Enabled = True
        btnExit.Enabled = True
        btnPrint.Enabled = True
        C1CGLCode.Enabled = True
        C1DFromDate.Enabled = True
        C1DToDate.Enabled = True

        Exit Sub

    End Sub

#End Region

#End Region

#Region "   Print Procedure(s)"

#Region "   Print Invoice List by GL Code"

    ''' <summary>
    ''' Reads the dates, GL code and unit number from the controls and builds a three-column page
    ''' header and a ten-column data table in Pdoc. It then filters the shared invoice table and
    ''' walks it by GL code. Each code gets a heading row, one row per invoice and a subtotal row;
    ''' grand totals follow when all codes are printed. The table is added to Pdoc's body, so
    ''' callers must Clear Pdoc between runs.
    ''' </summary>
    Private Sub PrintInvoiceList()

        Dim sGLDesc As String = ""

        Dim sGLCode As String = ""
        Dim sUnitNo As String = ""
        Dim sWorkGLCode As String = ""

        Dim iInvoice As Int64 = 0

        Dim sFilter As String = ""

        ' Both arrays have slots 0 to 6, but only 1 to 6 are used: 1 parts, 2 labour, 3 sub-total,
        ' 4 GST, 5 PST, 6 total.
        Dim dDetails(6) As Double
        Dim dTotals(6) As Double

        Dim iLoop As Integer = 0

        Dim bFirstPass As Boolean = False

        Dim sFromDate As Date = CDate(C1DFromDate.Value)
        Dim sToDate As Date = CDate(C1DToDate.Value)

        sUnitNo = txtUnitNo.Text.ToString.Trim()

        ' Only a unit number of 1 to 14 characters is padded to 15; an empty entry stays empty and
        ' adds no unit condition, and 15 or more characters pass unchanged.
        If sUnitNo.ToString.Length > 0 AndAlso sUnitNo.ToString.Length < 15 Then

            'Pad With Spaces:
            sUnitNo = SysFunc.FillInSpace(sUnitNo.ToString, 15)

        End If

        ' An empty code here drives three later choices: no GLCODE condition in the filter,
        ' looping over every group instead of stopping after one, and printing grand totals.
        sGLCode = C1CGLCode.Text.ToString.Trim()

        If sGLCode.ToString.Length > 0 AndAlso sGLCode.ToString.Length < 10 Then

            'Pad With Spaces:
            sGLCode = SysFunc.FillInSpace(sGLCode.ToString, 10)

        End If

        Dim MainTable As C1.C1Preview.RenderTable
        Dim DataTable As C1.C1Preview.RenderTable

        MainTable = New C1.C1Preview.RenderTable(Me.Pdoc)
        DataTable = New C1.C1Preview.RenderTable(Me.Pdoc)

        Pdoc.PageLayout.PageSettings.Landscape = True

        Pdoc.PageLayout.PageSettings.BottomMargin = ".3in"
        Pdoc.PageLayout.PageSettings.TopMargin = ".3in"
        Pdoc.PageLayout.PageSettings.RightMargin = ".3in"
        Pdoc.PageLayout.PageSettings.LeftMargin = ".3in"

        Pdoc.Style.FontName = "Times New Roman"

        ' Moves to the first system-value row so the company name in the header comes from it.
        SysVar.TSysValueTable.First()

        '***********************
        Pdoc.PageLayout.PageHeader = MainTable
        '***********************

        MainTable.Cols(0).SizingMode = C1.C1Preview.TableSizingModeEnum.Auto
        MainTable.Cols(1).SizingMode = C1.C1Preview.TableSizingModeEnum.Auto
        MainTable.Cols(2).SizingMode = C1.C1Preview.TableSizingModeEnum.Auto

        MainTable.Style.Spacing.Bottom = "2mm"

        MainTable.Cols(0).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Left
        MainTable.Cols(1).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Center
        MainTable.Cols(2).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Right

        ' Header row 0 spans all three columns for the company name. Row 1 holds the run date,
        ' title and page count, and row 2 spans again for the selected date range.
        MainTable.Cells(0, 0).SpanCols = 3
        MainTable.Cells(0, 0).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Center
        MainTable.Cells(0, 0).Text = DBFOpen.GetStrData(SysVar.TSysValueTable, "Company").ToString.Trim()
        MainTable.Cells(0, 0).Style.FontSize = 12
        MainTable.Cells(0, 0).Style.FontBold = True
        MainTable.Cells(0, 0).Style.FontUnderline = True

        MainTable.Cells(1, 0).Text = "Date: " & Format(Now.Date, "MMM dd, yyyy")
        MainTable.Cells(1, 0).Style.FontSize = 10
        MainTable.Cells(1, 0).Style.FontBold = True

        MainTable.Cells(1, 1).Text = "INVOICE LIST BY GL CODE"
        MainTable.Cells(1, 1).Style.FontSize = 10
        MainTable.Cells(1, 1).Style.FontBold = True

        MainTable.Cells(1, 2).Text = "Page: [PageNo] of  [PageCount]"
        MainTable.Cells(1, 2).Style.FontSize = 10
        MainTable.Cells(1, 2).Style.FontBold = True

        MainTable.Cells(2, 0).SpanCols = 3
        MainTable.Cells(2, 0).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Center
        MainTable.Cells(2, 0).Text = "From Invoice Date: " & Format(C1DFromDate.Value, "MMM dd, yyyy") & " TO: " & Format(C1DToDate.Value, "MMM dd, yyyy")
        MainTable.Cells(2, 0).Style.FontSize = 10
        MainTable.Cells(2, 0).Style.FontBold = True

        Dim iRow As Integer = 0

        iRow = 0

        ' Marks row 0 as a page header so the column titles repeat at the top of every page.
        DataTable.RowGroups(0, 1).PageHeader = True

        DataTable.Cells(0, 0).Text = "INV. DATE"
        DataTable.Cells(0, 1).Text = "INVOICE"
        DataTable.Cells(0, 2).Text = "UNIT #"
        DataTable.Cells(0, 3).Text = "CUSTOMER"

        DataTable.Cells(0, 4).Text = "PARTS"
        DataTable.Cells(0, 5).Text = IIf(SysFunc.RetIsItUS() = True, "LABOR", "LABOUR")
        DataTable.Cells(0, 6).Text = "SUB-TOTAL"

        ' The GST heading is looked up for the To date; the PST heading comes from
        ' SysVar.iPstText.
        DataTable.Cells(0, 7).Text = SysFunc.GetTaxText("GST", CDate(C1DToDate.Text).Date).ToString.Trim()
        DataTable.Cells(0, 8).Text = SysVar.iPstText.ToString.Trim()

        DataTable.Cells(0, 9).Text = "TOTAL"

        ' The ten column widths add up to 10.5, laid out across a landscape page with 0.3 inch
        ' margins.
        DataTable.Cols(0).Width = 0.9
        DataTable.Cols(1).Width = 0.8
        DataTable.Cols(2).Width = 1.0
        DataTable.Cols(3).Width = 1.8

        DataTable.Cols(4).Width = 1.0
        DataTable.Cols(5).Width = 1.0
        DataTable.Cols(6).Width = 1.0

        DataTable.Cols(7).Width = 0.9
        DataTable.Cols(8).Width = 1.0
        DataTable.Cols(9).Width = 1.1

        'Styles for the Parent:
        DataTable.Rows(0).Style.Font = New Font("TIMES NEW ROMAN", 8, FontStyle.Bold)
        DataTable.Rows(0).Style.TextAlignVert = C1.C1Preview.AlignVertEnum.Center
        DataTable.Rows(0).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Center
        DataTable.Rows(0).Style.BackColor = System.Drawing.Color.FromArgb(225, 225, 225)

        'Set Alignment for Numeric Columns:
        DataTable.Cols(4).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Right
        DataTable.Cols(5).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Right
        DataTable.Cols(6).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Right
        DataTable.Cols(7).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Right
        DataTable.Cols(8).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Right
        DataTable.Cols(9).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Right

        'Detail - Print the Finance invoices against any Work GL Code.
        iRow = 1

        'PROCESS INVOICE DETAILS/TOTALS SECTION:
        'INIT RUNNING GRAND TOTALS:
        For iLoop = 1 To 6

            dTotals(iLoop) = 0

        Next

        lblMsg.Visible = True
        lblMsg.Text = "Processing Invoice List..."
        lblMsg.Refresh()

        ' The grouping loop below depends on this index. Invoices for one GL code must be
        ' adjacent, or the same code would print as several groups.
        SysVar.TInvoiceTable.ActiveIndex = "INVOICE_GLCODE"

        ' From is formatted by RetDBDateFormat and To by RetDBDateFormatTime, both from date parts
        ' only, so the range includes both end dates.
        sFilter = "(INVDATE >= '" & SysFunc.RetDBDateFormat(sFromDate.Date) & "' AND INVDATE <= '" & SysFunc.RetDBDateFormatTime(sToDate.Date) & "')"

        '   SET WITH GL CODE SELECTION:
        If sGLCode.ToString.Trim.Length > 0 Then

            ' With a code chosen and bad debt unchecked the filter reads: GLCODE = code AND
            ' (INVDATE range) AND VOID = False AND BADDEBT = False. A unit condition would sit
            ' before the VOID part.
            sFilter = "GLCODE" & " = " & SysFunc.PrepareStr(sGLCode.ToString) & " AND " & sFilter.ToString

        End If

        If sUnitNo.ToString.Length > 0 Then

            sFilter = sFilter.ToString & " AND " & " UNITNO" & " = " & SysFunc.PrepareStr(sUnitNo.ToString)

        End If

        sFilter = sFilter.ToString & " AND " & "VOID" & " = False"

        If ChkBadDebt.Checked = False Then

            sFilter = sFilter.ToString & " AND " & "BADDEBT" & " = False"

        End If

        SysVar.TInvoiceTable.ActiveIndex = "INVOICE_GLCODE"

        SysVar.TInvoiceTable.SetFilter(sFilter.ToString, True)

        SysVar.TInvoiceTable.First()

        ' Each pass of this outer loop handles one GL code group and restarts the group sums at
        ' zero.
        Do While Not SysVar.TInvoiceTable.EndOfTable

            'Create the Running Grand Totals:
            For iLoop = 1 To 6

                dDetails(iLoop) = 0

            Next

            bFirstPass = False

            ' The group key is taken raw from the group's first row. After the heading step it is
            ' trimmed and padded to 10, and later rows are compared with that padded form.
            sWorkGLCode = DBFOpen.GetStrData(SysVar.TInvoiceTable, "GlCode").ToString

            ' The inner loop ends at the first row whose code differs from the key, or at end of
            ' table. That row is left current for the next outer pass.
            Do While (DBFOpen.GetStrData(SysVar.TInvoiceTable, "GlCode").ToString = sWorkGLCode.ToString) And (Not SysVar.TInvoiceTable.EndOfTable)

                iInvoice = DBFOpen.GetInt64Data(SysVar.TInvoiceTable, "Invoice")

                lblMsg.Text = "Processing Invoice #: " & iInvoice
                lblMsg.Refresh()

                ' Only the first invoice of a group writes the grey heading row spanning all 10
                ' columns. It holds the description and code, such as "SHOP  100", plus the unit
                ' number when one is set. If the code is not in the GL code table the heading has
                ' no description.
                If bFirstPass = False Then

                    'Write the G/L Code out on a Parent Item Line!
                    bFirstPass = True

                    DataTable.Cells(iRow, 0).Style.Font = New Font("TIMES NEW ROMAN", 9, FontStyle.Bold)
                    DataTable.Rows(iRow).Style.BackColor = System.Drawing.Color.FromArgb(225, 225, 225)
                    DataTable.Cells(iRow, 0).SpanCols = 10

                    '***********************************************
                    sGLDesc = ""
                    sWorkGLCode = sWorkGLCode.ToString.Trim()
                    sWorkGLCode = SysFunc.FillInSpace(sWorkGLCode.ToString, 10)
                    '***********************************************

                    If SysVar.TGCodeTable.Find("GLCODE:" & SysFunc.PrepareStr(sWorkGLCode.ToString), "GCODE_GLCODE", False, False) = True Then

                        sGLDesc = DBFOpen.GetStrData(SysVar.TGCodeTable, "DESCRIPT").ToString.Trim() & "  " & sWorkGLCode.ToString.Trim()

                    End If

                    If sUnitNo.ToString.Length > 0 Then

                        sGLDesc = sGLDesc.ToString & "   UNIT #: " & sUnitNo.ToString.Trim()

                    End If

                    DataTable.Cells(iRow, 0).Text = sGLDesc.ToString
                    iRow += 1

                End If

                ' An invoice with no date shows a blank date cell rather than failing to format.
                If SysVar.TInvoiceTable.Get("InvDate").IsNull = True Then

                    DataTable.Cells(iRow, 0).Text = " "

                Else

                    DataTable.Cells(iRow, 0).Text = Format(SysVar.TInvoiceTable.Get("InvDate").Value, "MMM dd, yyyy")

                End If
                DataTable.Cells(iRow, 1).Text = iInvoice
                DataTable.Cells(iRow, 2).Text = DBFOpen.GetStrData(SysVar.TInvoiceTable, "UnitNo").ToString.Trim()
                DataTable.Cells(iRow, 3).Text = DBFOpen.GetStrData(SysVar.TInvoiceTable, "Cust_Id").ToString.Trim()
                ' Amounts use "$###,###,##0.00", so 1234.5 prints as $1,234.50 and 0 as $0.00.
                DataTable.Cells(iRow, 4).Text = Format(DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "Parts"), "$###,###,##0.00")
                DataTable.Cells(iRow, 5).Text = Format(DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "Labour"), "$###,###,##0.00")
                DataTable.Cells(iRow, 6).Text = Format(DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "SubTot"), "$###,###,##0.00")
                DataTable.Cells(iRow, 7).Text = Format(DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "Gst"), "$###,###,##0.00")
                DataTable.Cells(iRow, 8).Text = Format(DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "Pst"), "$###,###,##0.00")
                DataTable.Cells(iRow, 9).Text = Format(DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "Total"), "$###,###,##0.00")

                'Accumulate Totals.
                dDetails(1) = dDetails(1) + DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "Parts")
                dDetails(2) = dDetails(2) + DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "Labour")
                dDetails(3) = dDetails(3) + DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "SubTot")
                dDetails(4) = dDetails(4) + DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "Gst")
                dDetails(5) = dDetails(5) + DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "Pst")
                dDetails(6) = dDetails(6) + DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "Total")

                'Round the Details:
                For iLoop = 1 To 6

                    ' Each running sum is rounded to 2 decimals after every invoice. Math.Round
                    ' uses round-half-to-even by default, so the subtotal is a sum of rounded
                    ' partials.
                    dDetails(iLoop) = Math.Round(dDetails(iLoop), 2)

                Next

                DataTable.Rows(iRow).Style.Font = New Font("TIMES NEW ROMAN", 8, FontStyle.Regular)

                iRow += 1

                SysVar.TInvoiceTable.Next()

            Loop

            ' The subtotal row puts "code TOTALS:" across the first three columns and the six sums
            ' in columns 4 to 9.
            DataTable.Cells(iRow, 0).SpanCols = 3
            DataTable.Rows(iRow).Style.Font = New Font("TIMES NEW ROMAN", 8, FontStyle.Bold)

            DataTable.Cells(iRow, 0).Text = sWorkGLCode.ToString.Trim & " TOTALS:"
            DataTable.Cells(iRow, 4).Text = Format(dDetails(1), "$###,###,##0.00")
            DataTable.Cells(iRow, 5).Text = Format(dDetails(2), "$###,###,##0.00")
            DataTable.Cells(iRow, 6).Text = Format(dDetails(3), "$###,###,##0.00")
            DataTable.Cells(iRow, 7).Text = Format(dDetails(4), "$###,###,##0.00")
            DataTable.Cells(iRow, 8).Text = Format(dDetails(5), "$###,###,##0.00")
            DataTable.Cells(iRow, 9).Text = Format(dDetails(6), "$###,###,##0.00")
            iRow += 1

            'Accumulate Grand Totals on Invoice Totals:
            For iLoop = 1 To 6

                ' Group sums are added into the grand totals and rounded again to 2 decimals after
                ' each group.
                dTotals(iLoop) = dTotals(iLoop) + dDetails(iLoop)
                dTotals(iLoop) = Math.Round(dTotals(iLoop), 2)

            Next

            ' A grey empty row spanning all columns separates groups.
            DataTable.Cells(iRow, 0).SpanCols = 10
            DataTable.Rows(iRow).Style.BackColor = System.Drawing.Color.FromArgb(225, 225, 225)
            DataTable.Cells(iRow, 0).Text = ""
            iRow += 1

            bFirstPass = False

            'Exit the Loop IF Not Printing ALL G/L Codes.
            If sGLCode.ToString.Trim.Length > 0 Then

                ' When one code is chosen the filter already holds only that code, so the loop
                ' stops after its single group.
                Exit Do

            End If

        Loop

        ' Grand totals print only for an all-codes run. If no invoice matches, the outer loop
        ' never runs and this prints an empty row and grand totals of $0.00.
        If sGLCode.ToString.Trim.Length = 0 Then

            DataTable.Cells(iRow, 0).SpanCols = 10
            DataTable.Cells(iRow, 0).Text = ""
            iRow += 1

            DataTable.Rows(iRow).Style.Font = New Font("TIMES NEW ROMAN", 8, FontStyle.Bold)
            DataTable.Cells(iRow, 0).SpanCols = 3
            DataTable.Cells(iRow, 0).Text = " GRAND TOTALS:"
            DataTable.Cells(iRow, 4).Text = Format(dTotals(1), "$###,###,##0.00")
            DataTable.Cells(iRow, 5).Text = Format(dTotals(2), "$###,###,##0.00")
            DataTable.Cells(iRow, 6).Text = Format(dTotals(3), "$###,###,##0.00")
            DataTable.Cells(iRow, 7).Text = Format(dTotals(4), "$###,###,##0.00")
            DataTable.Cells(iRow, 8).Text = Format(dTotals(5), "$###,###,##0.00")
            DataTable.Cells(iRow, 9).Text = Format(dTotals(6), "$###,###,##0.00")
            iRow += 1

        End If

        ' These cell-style settings apply to the whole data table, next to the fonts set row by
        ' row above.
        DataTable.CellStyle.FontSize = 9
        DataTable.CellStyle.Padding.All = "1mm"

        'Draw our GRIDS.
        DataTable.Style.Borders.All = New C1.C1Preview.LineDef("1pt", Color.Black)
        DataTable.Style.GridLines.All = New C1.C1Preview.LineDef("1pt", Color.Black)
        DataTable.Style.GridLines.Horz = New C1.C1Preview.LineDef("1pt", Color.Black)
        DataTable.Style.GridLines.Vert = New C1.C1Preview.LineDef("1pt", Color.Black)

        ' This is the only place the report content enters Pdoc's body.
        Pdoc.Body.Children.Add(DataTable)

        ' Clearing these locals only drops the references; the tables stay attached to Pdoc until
        ' it is cleared.
        DataTable = Nothing
        MainTable = Nothing

        iRow = 0

        sGLDesc = Nothing

        sGLCode = Nothing
        sUnitNo = Nothing
        sWorkGLCode = Nothing

        dDetails = Nothing
        dTotals = Nothing

        iInvoice = 0

        iLoop = 0

        bFirstPass = False

        sFromDate = Nothing
        sToDate = Nothing

        lblMsg.Visible = False

        ' The filter is removed and the cursor moved back to the first row so other code using the
        ' shared invoice table sees all rows. The active index stays INVOICE_GLCODE.
        SysVar.TInvoiceTable.ResetFilter()
        SysVar.TInvoiceTable.First()

        GC.Collect()

        Exit Sub

    End Sub

#End Region

#End Region

End Class
