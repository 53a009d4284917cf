' Builds and shows a landscape report of payables with status DUE whose due dates fall in a chosen
' range, grouped by vendor with per-vendor and grand totals, optionally limited to one vendor.
' Preview and Print both validate the date pickers and then call PrintPayInvList, which fills the
' form-level Pdoc from the shared TPayableTable and TVendorTable. Each button then generates the
' document, hands it to a PreviewNew window and clears Pdoc so the next run starts from an empty
' body. The vendor box is checked on Validating against TVendorTable, and F5 or a double click
' opens a lookup dialog.
Option Explicit On

Imports System.ComponentModel
Imports C1.C1Preview

Public Class PrPayDue

    ''' <summary>
    ''' Opens the LookVend dialog seeded with the current vendor text; the dialog returns its choice
    ''' through the shared iStrData, which is copied into the box only when the dialog ends with OK.
    ''' </summary>
    Private Sub LookVendor()

        ' Resetting iStrData first means a value left by an earlier lookup elsewhere cannot be
        ' mistaken for this dialog's result.
        iStrData = " "

        Dim vLook As New LookVend(txtVendor.Text.ToString)
        If vLook.ShowDialog = DialogResult.OK Then
            txtVendor.Text = iStrData.ToString
        End If

        vLook.Dispose()

    End Sub

    ''' <summary>
    ''' Pdoc lives for the whole form and is reused by every report run, so it is disposed only here
    ''' when the form closes.
    ''' </summary>
    Private Sub PrPayDue_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing

        Pdoc.Dispose()
        GC.Collect()

    End Sub

    Private Sub PrPayDue_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown

        ' Turns Enter into Tab so the user moves through the fields with Enter; marking the key
        ' handled keeps Enter from also acting on the focused control.
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SendKeys.Send("{Tab}")
        End If

    End Sub

    Private Sub PrPayDue_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ToolTip.SetToolTip(btnExit, "Close and Exit Print Outstanding Payable List")
        ToolTip.SetToolTip(btnPrint, "Print Outstanding Payables List directly to Printer")
        ToolTip.SetToolTip(btnPreview, "Preview Outstanding Payables List")
        ToolTip.SetToolTip(C1DFromDate, "Print From Payable Due Date")
        ToolTip.SetToolTip(C1DToDate, "Print To Payable Due Date")
        ToolTip.SetToolTip(txtVendor, "Enter Vendor Code - Press F5 or Double Click to Search / Browse Vendor File")

        txtVendor.Clear()
        ' Default range is the last 30 days up to today, both at midnight, so the From picker
        ' shows the date 30 days before the To picker.
        C1DFromDate.Value = DateAdd(DateInterval.Day, -30, Now.Date)
        C1DToDate.Value = Now.Date

        Cursor.Current = Cursors.Default

    End Sub

    Private Sub btnExit_Click(sender As Object, e As EventArgs) Handles btnExit.Click

        Me.Close()

    End Sub

    ''' <summary>
    ''' Validates the range, builds the report and shows it modally; buttons stay disabled until the
    ''' preview window closes, so a second run cannot start on the same Pdoc.
    ''' </summary>
    Private Sub btnPreview_Click(sender As Object, e As EventArgs) Handles btnPreview.Click

        Dim sFDate As Date, sTDate As Date

        ' A null picker would fail when its Value is assigned to a Date below, so each picker is
        ' checked before any conversion.
        If C1DToDate.ValueIsDbNull Then
            MsgBox("Error in To Payables Due Date!", MsgBoxStyle.OkOnly, "TO Payable Due Date Validation")
            Exit Sub
        End If

        If C1DFromDate.ValueIsDbNull Then
            MsgBox("Error in From Payable Due Date!", MsgBoxStyle.OkOnly, "From Payable Due Date Validation")
            Exit Sub
        End If

        sFDate = C1DFromDate.Value
        sTDate = C1DToDate.Value
        ' Only the date parts are compared, so From and To on the same day is a valid one-day
        ' range.
        If sFDate.Date > sTDate.Date Then
            MsgBox("Error in Payable Due Date Range!", MsgBoxStyle.OkOnly, "Payable Due Date Range Validation")
            Exit Sub
        End If

        Cursor.Current = Cursors.WaitCursor
        btnPreview.Enabled = False
        btnExit.Enabled = False
        btnPrint.Enabled = False

        '*** Print Payables List
        PrintPayInvList()

        ' Generate must follow PrintPayInvList, which only adds the report tables to Pdoc; the
        ' preview shows the generated pages.
        Pdoc.Generate()
        Dim Pre As New PreviewNew(Pdoc, "Print Outstanding Paybles list by Due Date", False)
        Pre.ShowDialog(Me)
        Pre.Dispose()
        ' PrintPayInvList appends its table to Pdoc.Body, so without this Clear the next run would
        ' show the previous report followed by the new one.
        Pdoc.Clear()
        GC.Collect()

        btnPreview.Enabled = True
        btnExit.Enabled = True
        btnPrint.Enabled = True
        sFDate = Nothing
        sTDate = Nothing
        Cursor.Current = Cursors.Default

    End Sub

    ''' <summary>
    ''' Same validation and build as Preview, but the PreviewNew window is created with its last
    ''' argument True and opened with Show instead of ShowDialog.
    ''' </summary>
    Private Sub btnPrint_Click(sender As Object, e As EventArgs) Handles btnPrint.Click

        Dim sFDate As Date, sTDate As Date

        If C1DToDate.ValueIsDbNull Then
            MsgBox("Error in To Payables Due Date!", MsgBoxStyle.OkOnly, "TO Payable Due Date Validation")
            Exit Sub
        End If

        If C1DFromDate.ValueIsDbNull Then
            MsgBox("Error in From Payable Due Date!", MsgBoxStyle.OkOnly, "From Payable Due Date Validation")
            Exit Sub
        End If

        sFDate = C1DFromDate.Value
        sTDate = C1DToDate.Value
        If sFDate.Date > sTDate.Date Then
            MsgBox("Error in Payable Due Date Range!", MsgBoxStyle.OkOnly, "Payable Due Date Range Validation")
            Exit Sub
        End If

        Cursor.Current = Cursors.WaitCursor
        btnPreview.Enabled = False
        btnExit.Enabled = False
        btnPrint.Enabled = False

        Cursor.Current = Cursors.WaitCursor

        '*** Print Payables List
        PrintPayInvList()

        Pdoc.Generate()
        Dim Pre As New PreviewNew(Pdoc, "Print Outstanding Payables List by Due Date", True)
        Pre.Show(Me)
        Pre.Dispose()
        ' Pdoc is cleared right after the window call returns, so the next Preview or Print starts
        ' with an empty document body.
        Pdoc.Clear()
        GC.Collect()
        Me.Focus()
        Cursor.Current = Cursors.Default

        btnPreview.Enabled = True
        btnExit.Enabled = True
        btnPrint.Enabled = True
        sFDate = Nothing
        sTDate = Nothing

    End Sub

#Region "Validate Input Field"

    Private Sub txtVendor_DoubleClick(sender As Object, e As EventArgs) Handles txtVendor.DoubleClick
        LookVendor()
    End Sub

    Private Sub txtVendor_KeyDown(sender As Object, e As KeyEventArgs) Handles txtVendor.KeyDown
        If e.KeyCode = Keys.F5 Then
            e.Handled = True
            LookVendor()
        End If
    End Sub

    ''' <summary>
    ''' An empty box is accepted and means all vendors; a non-empty code is uppercased, padded to 20
    ''' characters with FillInSpace and must be found through the VENDOR_VENDOR index.
    ''' </summary>
    Private Sub txtVendor_Validating(sender As Object, e As CancelEventArgs) Handles txtVendor.Validating

        Dim sVendor As String

        sVendor = txtVendor.Text.ToString.ToUpper.Trim

        '*** Display Vendor Name
        lblVendName.ResetText()

        If sVendor.ToString.Length > 0 Then

            '*** Fill Required Spaces
            If sVendor.ToString.Length < 20 Then sVendor = FillInSpace(sVendor.ToString, 20)

            '*** Verify Vendor on File
            If TVendorTable.Find("VENDOR:" & PrepareStr(sVendor.ToString), "VENDOR_VENDOR", False, False) Then
                ' A match shows the vendor name beside the box; the label was reset above, so a
                ' failed or empty entry leaves it blank.
                lblVendName.Text = GetStrData(TVendorTable, "Name").ToString.Trim
            Else
                MsgBox("Vendor Code NOT on File.", MsgBoxStyle.Critical, "Vendor Code Validation")
                txtVendor.Clear()
                ' Cancelling keeps focus in the cleared box, so the buttons cannot be reached
                ' while an unknown code is in it.
                e.Cancel = True
            End If

        End If

        sVendor = Nothing

    End Sub

#End Region

    '--------------------------------------------------|
    '   Create Preview / Print Payables Report         |
    '--------------------------------------------------|
    Private Sub PrintPayInvList()

        ' dVenTotal and dTotal have indexes 0 to 5, but only 1 to 5 are used: 1 Amount, 2 Gst, 3
        ' Pst, 4 Total, 5 Outstand.
        Dim iRow As Integer, sVendor30 As String = "", sVendor As String = ""
        Dim sDeptno As String = "", iEmp As Integer
        Dim dVenTotal(5) As Double, dTotal(5) As Double
        Dim dStartDate As Date, dEndDate As Date

        ' The code is trimmed and padded to 20 characters as in txtVendor_Validating, so the
        ' VENDOR filter below compares against the same padded form; unlike Validating it is not
        ' uppercased here.
        sVendor = txtVendor.Text.ToString.Trim
        If sVendor.ToString.Length > 0 Then
            If sVendor.ToString.Length < 20 Then sVendor = FillInSpace(sVendor.ToString, 20)
        End If

        ' Rtable becomes the page header repeated on every page; RPaytable holds the column
        ' headings, detail rows and totals and is added to the body at the end.
        Dim Rtable As New RenderTable(Pdoc)
        Dim RPaytable As New RenderTable(Pdoc)

        '*** Setup Page Margins
        Pdoc.PageLayout.PageSettings.Landscape = True
        Pdoc.PageLayout.PageSettings.BottomMargin = ".3in"
        Pdoc.PageLayout.PageSettings.TopMargin = ".3in"
        Pdoc.PageLayout.PageSettings.RightMargin = ".3in"
        Pdoc.PageLayout.PageSettings.LeftMargin = ".3in"
        Pdoc.Style.FontName = "Times New Roman"

        '*** Get Sys Value
        TSysValueTable.First()

        '*** Setup Page Header
        Pdoc.PageLayout.PageHeader = Rtable

        '*** Prepare Header Format (Cells)
        Rtable.Cols(0).SizingMode = TableSizingModeEnum.Proportional
        Rtable.Cols(1).SizingMode = TableSizingModeEnum.Proportional
        Rtable.Cols(2).SizingMode = TableSizingModeEnum.Proportional

        Rtable.Style.Spacing.Bottom = "2mm"

        Rtable.Cols(0).Style.TextAlignHorz = AlignHorzEnum.Left
        Rtable.Cols(1).Style.TextAlignHorz = AlignHorzEnum.Center
        Rtable.Cols(2).Style.TextAlignHorz = AlignHorzEnum.Right

        ' The company name spans all three header columns so it stays centred across the landscape
        ' page.
        Rtable.Cells(0, 0).SpanCols = 3
        Rtable.Cells(0, 0).Style.TextAlignHorz = AlignHorzEnum.Center
        Rtable.Cells(0, 0).Text = GetStrData(TSysValueTable, "Company").ToString.Trim
        Rtable.Cells(0, 0).Style.FontSize = 12
        Rtable.Cells(0, 0).Style.FontBold = True
        Rtable.Cells(0, 0).Style.FontUnderline = True

        Rtable.Cells(1, 0).Text = "Date: " & Format(Now.Date, "MMM dd, yyyy")
        Rtable.Cells(1, 0).Style.FontSize = 10
        Rtable.Cells(1, 0).Style.FontBold = True

        Rtable.Cells(1, 1).Text = "OUTSTANDING PAYABLES LIST BY DUE DATE"
        Rtable.Cells(1, 1).Style.FontSize = 10
        Rtable.Cells(1, 1).Style.FontBold = True

        ' [PageNo] and [PageCount] are C1 preview tags that are filled in per page when the
        ' document is generated.
        Rtable.Cells(1, 2).Text = "Page: [PageNo] of  [PageCount]"
        Rtable.Cells(1, 2).Style.FontSize = 10
        Rtable.Cells(1, 2).Style.FontBold = True

        '*** Display Report Sub Title
        Rtable.Cells(2, 0).SpanCols = 3
        Rtable.Cells(2, 0).Style.TextAlignHorz = AlignHorzEnum.Center
        Rtable.Cells(2, 0).Text = "FROM Payables Due Date: " & Format(C1DFromDate.Value, "MMM dd, yyyy") & " TO: " & _
            Format(C1DToDate.Value, "MMM dd, yyyy")
        Rtable.Cells(2, 0).Style.FontSize = 10
        Rtable.Cells(2, 0).Style.FontBold = True

        '*** Setup Rtable Column Header Format
        iRow = 0
        ' Marks row 0 as a repeating header, so the column titles print again at the top of each
        ' page the table spills onto.
        RPaytable.RowGroups(0, 1).PageHeader = True

        '*** Display Column Header
        RPaytable.Cells(0, 0).Text = "DUE DATE"
        RPaytable.Cells(0, 1).Text = "INVOICE"
        RPaytable.Cells(0, 2).Text = "DESCRIPTION"
        RPaytable.Cells(0, 3).Text = "AMOUNT"
        ' The GST heading is taken from GetTaxText for the To date, while the PST heading comes
        ' from the shared iPstText.
        RPaytable.Cells(0, 4).Text = GetTaxText("GST", CType(C1DToDate.Text, Date).Date).ToString.Trim
        RPaytable.Cells(0, 5).Text = iPstText.ToString.Trim
        RPaytable.Cells(0, 6).Text = "TOTAL"
        RPaytable.Cells(0, 7).Text = "BALANCE"
        RPaytable.Cells(0, 8).Text = "INV. DATE"

        '*** Setup Print Format Detail Column Header
        RPaytable.Rows(0).Style.Font = New Font("TIMES NEW ROMAN", 9, FontStyle.Bold)
        RPaytable.Rows(0).Style.TextAlignVert = AlignVertEnum.Center
        RPaytable.Rows(0).Style.TextAlignHorz = AlignHorzEnum.Center
        RPaytable.Rows(0).Style.BackColor = Color.FromArgb(225, 225, 225)

        ' Nine columns totalling 10.6 units, sized to fit the landscape page inside the 0.3 inch
        ' margins.
        RPaytable.Cols(0).Width = 0.9
        RPaytable.Cols(1).Width = 1.2
        RPaytable.Cols(2).Width = 2.8
        RPaytable.Cols(3).Width = 1
        RPaytable.Cols(4).Width = 0.9
        RPaytable.Cols(5).Width = 0.9
        RPaytable.Cols(6).Width = 1
        RPaytable.Cols(7).Width = 1
        RPaytable.Cols(8).Width = 0.9
        RPaytable.Cols(3).Style.TextAlignHorz = AlignHorzEnum.Right
        RPaytable.Cols(4).Style.TextAlignHorz = AlignHorzEnum.Right
        RPaytable.Cols(5).Style.TextAlignHorz = AlignHorzEnum.Right
        RPaytable.Cols(6).Style.TextAlignHorz = AlignHorzEnum.Right
        RPaytable.Cols(7).Style.TextAlignHorz = AlignHorzEnum.Right

        ' Row 0 holds the headings, so data starts at row 1; iRow always points at the next free
        ' row.
        iRow = 1

        Dim bSw As Boolean = True

        For iEmp = 1 To 5
            dTotal(iEmp) = 0
        Next

        lblMsg.Visible = True
        lblMsg.Text = "Processing Payable Invoice List..."
        lblMsg.Refresh()

        dEndDate = C1DToDate.Value
        dStartDate = C1DFromDate.Value

        ' Records are read in PAYABLE_DUEDATE index order, and vendor groups below are built from
        ' runs of consecutive records with the same Vendor in that order.
        TPayableTable.ActiveIndex = "PAYABLE_DUEDATE"
        If sVendor.ToString.Trim.Length > 0 Then

            ' Only rows whose STATUS equals the literal 'DUE ', with its trailing space, are
            ' selected; with a vendor the filter also restricts VENDOR to the padded code.
            TPayableTable.SetFilter("(DUEDATE >= '" & RetDBDateFormat(dStartDate.Date) & "' AND DUEDATE <= '" & _
                                    RetDBDateFormatTime(dEndDate.Date) & "') AND VENDOR = " & _
                                    PrepareStr(sVendor.ToString) & " AND STATUS = 'DUE '", True)
        Else

            TPayableTable.SetFilter("DUEDATE >= '" & RetDBDateFormat(dStartDate.Date) & "' AND DUEDATE <= '" & _
                                    RetDBDateFormatTime(dEndDate.Date) & "' AND STATUS = 'DUE '", True)
        End If

        ' With no matching record EndOfTable is already true, the loop is skipped and the report
        ' shows only a GRAND TOTALS row of $0.00 amounts.
        TPayableTable.First()

        Do While Not TPayableTable.EndOfTable
            '-- Clear Vendor total
            For iEmp = 1 To 5
                dVenTotal(iEmp) = 0
            Next
            ' bSw marks whether the current vendor's header row has been written; it is cleared
            ' for each new group so the header appears once, before the first detail row.
            bSw = False
            sVendor30 = GetStrData(TPayableTable, "Vendor").ToString
            ' The inner loop ends when Vendor changes or the table runs out; each pass writes one
            ' detail row and advances the record, so the outer loop resumes on the next vendor's
            ' first record.
            Do While GetStrData(TPayableTable, "Vendor").ToString = sVendor30.ToString And Not TPayableTable.EndOfTable
                If Not bSw Then
                    bSw = True
                    lblMsg.Text = "Processing Vendor: " & sVendor30.ToString.Trim
                    lblMsg.Refresh()
                    '*** Display Vendor Header
                    RPaytable.Rows(iRow).Style.Font = New Font("TIMES NEW ROMAN", 9, FontStyle.Bold)
                    RPaytable.Rows(iRow).Style.BackColor = Color.FromArgb(225, 225, 225)
                    RPaytable.Cells(iRow, 0).SpanCols = 9

                    ' If the vendor code is not in TVendorTable the header row is left blank
                    ' rather than showing only the code.
                    sDeptno = ""
                    If TVendorTable.Find("VENDOR:" & PrepareStr(sVendor30.ToString), "VENDOR_VENDOR", False, False) Then
                        sDeptno = GetStrData(TVendorTable, "Name").ToString.Trim & "  " & sVendor30.ToString.Trim
                    End If
                    RPaytable.Cells(iRow, 0).Text = sDeptno.ToString
                    RPaytable.Rows(iRow).Style.Font = New Font("TIMES NEW ROMAN", 9, FontStyle.Bold)
                    RPaytable.Rows(iRow).Style.BackColor = Color.FromArgb(225, 225, 225)
                    iRow = iRow + 1
                End If

                ' Null dates print as a single space so the cell keeps its borders; Format on a
                ' null value is never attempted.
                If TPayableTable.Get("DueDate").IsNull Then
                    RPaytable.Cells(iRow, 0).Text = " "
                Else
                    RPaytable.Cells(iRow, 0).Text = Format(TPayableTable.Get("DueDate").Value, "MMM dd, yyyy")
                End If

                RPaytable.Cells(iRow, 1).Text = GetStrData(TPayableTable, "InvoiceNum").ToString.Trim
                RPaytable.Cells(iRow, 2).Text = GetStrData(TPayableTable, "Descript").ToString.Trim
                RPaytable.Cells(iRow, 3).Text = Format(GetDoubleData(TPayableTable, "Amount"), "$###,###,##0.00")
                RPaytable.Cells(iRow, 4).Text = Format(GetDoubleData(TPayableTable, "Gst"), "$###,###,##0.00")
                RPaytable.Cells(iRow, 5).Text = Format(GetDoubleData(TPayableTable, "Pst"), "$###,###,##0.00")
                RPaytable.Cells(iRow, 6).Text = Format(GetDoubleData(TPayableTable, "Total"), "$###,###,##0.00")
                RPaytable.Cells(iRow, 7).Text = Format(GetDoubleData(TPayableTable, "Outstand"), "$###,###,##0.00")
                If TPayableTable.Get("InvDate").IsNull Then
                    RPaytable.Cells(iRow, 8).Text = " "
                Else
                    RPaytable.Cells(iRow, 8).Text = Format(TPayableTable.Get("InvDate").Value, "MMM dd, yyyy")
                End If

                ' Running sums are rounded to 2 places after each record with Math.Round's default
                ' banker's rounding, so a sum of exactly 0.125 becomes 0.12, not 0.13.
                dVenTotal(1) = dVenTotal(1) + GetDoubleData(TPayableTable, "Amount")
                dVenTotal(2) = dVenTotal(2) + GetDoubleData(TPayableTable, "Gst")
                dVenTotal(3) = dVenTotal(3) + GetDoubleData(TPayableTable, "Pst")
                dVenTotal(4) = dVenTotal(4) + GetDoubleData(TPayableTable, "Total")
                dVenTotal(5) = dVenTotal(5) + GetDoubleData(TPayableTable, "OutSTand")
                For iEmp = 1 To 5
                    dVenTotal(iEmp) = Math.Round(dVenTotal(iEmp), 2)
                Next

                RPaytable.Rows(iRow).Style.Font = New Font("TIMES NEW ROMAN", 9, FontStyle.Regular)
                iRow = iRow + 1

                TPayableTable.Next()

            Loop

            ' Each vendor block ends with an empty spanned row, a VENDOR TOTALS row whose label
            ' spans the first two columns, and a shaded empty row as a separator.
            If bSw Then
                RPaytable.Cells(iRow, 0).SpanCols = 9
                iRow = iRow + 1
                RPaytable.Cells(iRow, 0).SpanCols = 2
                RPaytable.Cells(iRow, 0).Text = " VENDOR TOTALS:"
                RPaytable.Cells(iRow, 3).Text = Format(dVenTotal(1), "$###,###,##0.00")
                RPaytable.Cells(iRow, 4).Text = Format(dVenTotal(2), "$###,###,##0.00")
                RPaytable.Cells(iRow, 5).Text = Format(dVenTotal(3), "$###,###,##0.00")
                RPaytable.Cells(iRow, 6).Text = Format(dVenTotal(4), "$###,###,##0.00")
                RPaytable.Cells(iRow, 7).Text = Format(dVenTotal(5), "$###,###,##0.00")
                RPaytable.Rows(iRow).Style.Font = New Font("TIMES NEW ROMAN", 9, FontStyle.Bold)
                iRow = iRow + 1
                For iEmp = 1 To 5
                    ' Grand totals add the already rounded vendor totals and are rounded again, so
                    ' they match the sum of the printed vendor lines.
                    dTotal(iEmp) = dTotal(iEmp) + dVenTotal(iEmp)
                    dTotal(iEmp) = Math.Round(dTotal(iEmp), 2)
                Next
                RPaytable.Rows(iRow).Style.BackColor = Color.FromArgb(225, 225, 225)
                iRow = iRow + 1
                bSw = False
            End If

            ' With a single vendor requested the filter already restricts the rows, and the loop
            ' stops after that vendor's first group.
            If sVendor.ToString.Trim.Length > 0 Then
                Exit Do
            End If

        Loop

        ' The grand total row follows the same layout as a vendor total: an empty spanned row,
        ' then the label across two columns and the five sums under their headings.
        RPaytable.Cells(iRow, 0).SpanCols = 9
        iRow = iRow + 1
        RPaytable.Cells(iRow, 0).SpanCols = 2
        RPaytable.Cells(iRow, 0).Text = " GRAND TOTALS:"
        RPaytable.Cells(iRow, 3).Text = Format(dTotal(1), "$###,###,##0.00")
        RPaytable.Cells(iRow, 4).Text = Format(dTotal(2), "$###,###,##0.00")
        RPaytable.Cells(iRow, 5).Text = Format(dTotal(3), "$###,###,##0.00")
        RPaytable.Cells(iRow, 6).Text = Format(dTotal(4), "$###,###,##0.00")
        RPaytable.Cells(iRow, 7).Text = Format(dTotal(5), "$###,###,##0.00")
        RPaytable.Rows(iRow).Style.Font = New Font("TIMES NEW ROMAN", 9, FontStyle.Bold)
        iRow = iRow + 1

        '*** Display Report Details
        RPaytable.CellStyle.FontSize = 9
        ' Styles are applied after all rows exist so the padding, borders and grid lines cover the
        ' whole table, including totals.
        RPaytable.CellStyle.Padding.All = "1mm"
        RPaytable.Style.Borders.All = New LineDef("1pt", Color.Black)
        RPaytable.Style.GridLines.All = New LineDef("1pt", Color.Black)
        RPaytable.Style.GridLines.Horz = New LineDef("1pt", Color.Black)
        RPaytable.Style.GridLines.Vert = New LineDef("1pt", Color.Black)

        Pdoc.Body.Children.Add(RPaytable)

        '*** Release memory
        RPaytable = Nothing
        Rtable = Nothing
        iRow = Nothing
        sDeptno = Nothing
        sVendor = Nothing
        sVendor30 = Nothing
        dVenTotal = Nothing
        dTotal = Nothing
        dEndDate = Nothing
        dStartDate = Nothing
        iEmp = Nothing
        bSw = Nothing
        lblMsg.Visible = False
        ' TPayableTable is shared, so the filter is removed and the cursor moved back to the first
        ' record before returning, leaving the table unfiltered for other code.
        TPayableTable.ResetFilter()
        TPayableTable.First()

        GC.Collect()

    End Sub

End Class
