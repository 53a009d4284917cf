' Builds and shows a list of accounts-payable payments for a range of payment dates, optionally
' limited to one vendor, with an optional list of the invoices each payment paid. The Preview and
' Print buttons both check the two date pickers, call PrintPaySumDet to fill the shared Pdoc
' document, generate it and pass it to a PreviewNew form, then clear Pdoc. PrintPaySumDet reads
' tables shared through SysVar: pay types to size the per-type totals, system values for the
' company name, payments filtered by date and vendor, and payment detail rows keyed by each
' payment's PayTrans. The vendor box is checked against the vendor table when focus leaves it, and
' F5 or a double click opens a lookup dialog.
Imports System
Imports C1.Win.C1Input
Imports C1.Win.C1List
Imports C1.C1Preview
Imports C1.C1Report
Imports C1.Win.C1TrueDBGrid
Imports C1.Win.C1Sizer

''' <summary>
''' Pdoc is refilled on each report run by PrintPaySumDet, generated and shown by a button handler,
''' then cleared; it is disposed only when the form closes.
''' </summary>
Public Class PrPayDet

    '*******************************************************************************
    '
    '   Program Name: TR_PrPayDet
    '
    '   Description: This module is used for Payables Reports
    '
    '   Date Created: Febrary 10, 2011
    '
    '***********************************************************************************
#Region " Windows Form Designer generated code "

    ''' <summary>
    ''' The lookup dialog returns its pick through the shared SysVar.iStrData rather than a return
    ''' value; only an OK result copies it into txtVendor, so Cancel leaves the typed code as it
    ''' was.
    ''' </summary>
    Private Sub LookVendor()

        SysVar.iStrData = " "
        Dim pForm As New LookVend(txtVendor.Text.ToString)
        If pForm.ShowDialog = System.Windows.Forms.DialogResult.OK Then
            txtVendor.Text = SysVar.iStrData.ToString
        End If
        ' ShowDialog does not dispose a modal form when it closes, so the dialog is disposed here.
        pForm.Dispose()
    End Sub

#End Region

    Private Sub PrPayDet_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        'Free the memory
        Pdoc.Dispose()
        GC.Collect()
    End Sub

    ''' <summary>
    ''' Turning Enter into Tab moves focus to the next control, which also raises
    ''' txtVendor_Validating when leaving the vendor box; the form sees keys typed in child controls
    ''' only when its KeyPreview property is set.
    ''' </summary>
    Private Sub PrPayDet_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SendKeys.Send("{Tab}")
        End If
    End Sub

    Private Sub PrPayDet_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Load ToolTip messages
        ToolTip.SetToolTip(btnExit, "Close and Exit Print Payables Payment List")
        ToolTip.SetToolTip(btnPrint, "Print A/P Payments List directly to Printer")
        ToolTip.SetToolTip(btnPreview, "Preview A/P Payments List")
        ToolTip.SetToolTip(C1DFromDate, "Print From A/P Date Paid (Payment Date)")
        ToolTip.SetToolTip(C1DToDate, "Print To A/P Date Paid (Payment Date)")
        ToolTip.SetToolTip(txtVendor, "Enter Vendor Code - Press F5 or Double Click to Search / Browse Vendor File")

        'Set the last 30 days
        C1DFromDate.Value = DateAdd(DateInterval.Day, -30, Date.Now.Date)
        ' Both ends are whole dates with no time part, so the default range covers 31 calendar
        ' days counting today.
        C1DToDate.Value = Date.Now.Date
        'Change the form mouse icon to Arrow
        Cursor.Current = System.Windows.Forms.Cursors.Default
    End Sub

    Private Sub btnExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnExit.Click
        'Close Form
        Me.Close()
    End Sub

    ''' <summary>
    ''' Checks run in order To date, From date, then range; each failure shows a message and returns
    ''' before Pdoc or the buttons are touched. The range test compares date parts only, so equal
    ''' dates pass and give a one-day report.
    ''' </summary>
    Private Sub btnPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPreview.Click
        Dim FrDate As Date
        Dim ToDate As Date
        'Check validity of the To Date
        If C1DToDate.ValueIsDbNull Then
            MsgBox("Error in To Date Paid!", MsgBoxStyle.OkOnly, "TO Date Paid Validation")
            Return
        End If
        'Check validity of the From Date
        If C1DFromDate.ValueIsDbNull Then
            MsgBox("Error in From Date Paid!", MsgBoxStyle.OkOnly, "From Date Paid Validation")
            Return
        End If
        FrDate = C1DFromDate.Value
        ToDate = C1DToDate.Value
        'Check Date Range
        If FrDate.Date > ToDate.Date Then
            MsgBox("Error in Date Paid Range!", MsgBoxStyle.OkOnly, "Date  Paid Range Validation")
            Return
        End If
        'Change Cursor to Wait Cursor
        Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
        ' The buttons stay disabled until the report has been built, shown and cleared, so no
        ' second run can start on the same Pdoc meanwhile.
        btnPreview.Enabled = False
        btnExit.Enabled = False
        btnPrint.Enabled = False
        'Print the A/P Payments Details to C1Preview
        PrintPaySumDet()
        ' Generate lays out what PrintPaySumDet added into pages, so it must come after that call
        ' and before PreviewNew receives Pdoc.
        Pdoc.Generate()
        'Preview the Report
        Dim pform As New PreviewNew(Pdoc, "Print Payable Payments by Date Paid", False)
        ' ShowDialog blocks until the preview closes, so Pdoc is cleared only after it has left
        ' the screen.
        pform.ShowDialog(Me)
        pform.Dispose()
        'Free the Memory
        Pdoc.Clear()
        ' Clearing removes this run's tables, so the next run starts from an empty document
        ' instead of adding to it.
        GC.Collect()
        btnPreview.Enabled = True
        btnExit.Enabled = True
        btnPrint.Enabled = True
        FrDate = Nothing
        ToDate = Nothing
        Cursor.Current = System.Windows.Forms.Cursors.Default

    End Sub

    ''' <summary>
    ''' Uses the same checks and steps as btnPreview_Click; it differs in passing True to PreviewNew
    ''' and in opening it with Show instead of ShowDialog.
    ''' </summary>
    Private Sub btnPrint_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        Dim FrDate As Date
        Dim ToDate As Date
        'Check validity of the To Date
        If C1DToDate.ValueIsDbNull Then
            MsgBox("Error in To Date Paid!", MsgBoxStyle.OkOnly, "TO Date Paid Validation")
            Return
        End If
        'Check validity of the From Date
        If C1DFromDate.ValueIsDbNull Then
            MsgBox("Error in From Date Paid!", MsgBoxStyle.OkOnly, "From Date Paid Validation")
            Return
        End If
        FrDate = C1DFromDate.Value
        ToDate = C1DToDate.Value
        'Check Date Range
        If FrDate.Date > ToDate.Date Then
            MsgBox("Error in Date Paid Range!", MsgBoxStyle.OkOnly, "Date  Paid Range Validation")
            Return
        End If
        'Change Cursor to Wait Cursor
        Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
        btnPreview.Enabled = False
        btnExit.Enabled = False
        btnPrint.Enabled = False
        Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
        PrintPaySumDet()
        Pdoc.Generate()
        'Print the Report
        Dim prForm As New PreviewNew(Pdoc, "Print Payable Payments by Payment Date", True)
        prForm.Show(Me)
        prForm.Dispose()
        'Free the Memory
        Pdoc.Clear()
        GC.Collect()
        Me.Focus()
        'Change the cursor back to default
        Cursor.Current = System.Windows.Forms.Cursors.Default
        btnPreview.Enabled = True
        btnExit.Enabled = True
        btnPrint.Enabled = True
        FrDate = Nothing
        ToDate = Nothing
    End Sub

    Private Sub txtVendor_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtVendor.DoubleClick
        ' Call Vendor Look up Form
        LookVendor()
    End Sub

    Private Sub txtVendor_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtVendor.KeyDown
        ' Press the F5 to Call on Vendor lookup file
        If e.KeyCode = Keys.F5 Then
            e.Handled = True
            'Call Vendor Look Up Form
            LookVendor()
        End If
    End Sub

    ''' <summary>
    ''' Runs when focus leaves the vendor box; empty text is accepted and makes the report cover all
    ''' vendors. A non-empty code is upper-cased, trimmed and, when shorter than 20 characters,
    ''' passed through FillInSpace with width 20, the same width PrintPaySumDet uses.
    ''' </summary>
    Private Sub txtVendor_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtVendor.Validating
        Dim strVar As String = txtVendor.Text.ToString.ToUpper.Trim
        ' The name label is cleared first so a stale name never stays beside a changed or empty
        ' code.
        lblVendName.ResetText()
        If strVar.ToString.Length > 0 Then
            If strVar.ToString.Length < 20 Then
                strVar = FillInSpace(strVar.ToString, 20)
            End If
            'Find the matched the VendorCode in the Vendor table
            If SysVar.TVendorTable.Find("VENDOR:" + PrepareStr(strVar.ToString), "VENDOR_VENDOR", False, False) Then
                ' Find leaves the vendor table on the matching row, so GetStrData reads that
                ' vendor's Name.
                lblVendName.Text = GetStrData(SysVar.TVendorTable, "Name").ToString.Trim
            Else
                MsgBox("Vendor Code NOT on File.", MsgBoxStyle.Critical, "Vendor Code Validation")
                'If not on Vendor File Then empty the VendorCode TextField
                txtVendor.Clear()
                ' Cancel keeps focus in the now empty box; leaving it empty afterwards passes
                ' validation.
                e.Cancel = True
            End If
        End If
        strVar = Nothing
    End Sub

    ''' <summary>
    ''' Adds the report to Pdoc without generating it: a page header, then one detail table with a
    ''' title row, one row per payment plus a notes row and invoice rows when present, a grand
    ''' total, and a breakdown by pay type with its own total. It moves the shared pay type, system
    ''' value, payment and detail tables, and leaves the payment table unfiltered on its first row.
    ''' </summary>
    Private Sub PrintPaySumDet()
        Dim intI As Integer = 0
        Dim MaxColm As Integer = 0
        Dim SrchStr As String = ""
        Dim VendCode As String = ""
        Dim PayTrans As Long = 0
        Dim sntTotal As Double = 0
        'Get Vendor Code from the Form
        SrchStr = txtVendor.Text.ToString.Trim
        'Fill in the blank space for vendor code
        If SrchStr.ToString.Length > 0 Then
            If SrchStr.ToString.Length < 20 Then
                SrchStr = FillInSpace(SrchStr.ToString, 20)
            End If
        End If
        'Calculate Total Pay types
        SysVar.TPayTypeTable.ActiveIndex = "PAYTYPE_PAYTYPE"
        ' An empty pay type table still gives MaxColm 1, so the arrays and the loops over them
        ' keep one slot.
        MaxColm = SysVar.TPayTypeTable.RowCount
        If MaxColm = 0 Then
            MaxColm = 1
        End If
        'Dimension to Groups of Pay Types and Amounts used for grouping
        Dim ArrPayType(MaxColm) As String
        ' Arrays declared with MaxColm hold MaxColm + 1 slots; slot 0 is never used and pay types
        ' sit in 1 to MaxColm. Example: 3 pay type rows give arrays of 4 slots, filled at 1, 2 and
        ' 3.
        Dim ArrAmount(MaxColm) As Double
        ' PayTrans serves here only as the array index for pay types, not as a payment id.
        PayTrans = 1
        'Find First Pay Type
        SysVar.TPayTypeTable.First()
        ' Pay types are read in PAYTYPE_PAYTYPE index order, which is the order of the breakdown
        ' lines at the end.
        While SysVar.TPayTypeTable.EndOfTable = False
            'Store Pay Types into Array variable
            ArrPayType(PayTrans) = GetStrData(SysVar.TPayTypeTable, "PayType").ToString.Trim
            'Move to next Pay Type Record
            PayTrans = PayTrans + 1
            SysVar.TPayTypeTable.Next()
        End While
        'Init the amount in Array variables
        For PayTrans = 1 To MaxColm
            ArrAmount(PayTrans) = 0
            ' Slots left unfilled become empty strings so the Trim calls in the matching and
            ' breakdown loops never meet Nothing.
            If ArrPayType(PayTrans) Is Nothing Then ArrPayType(PayTrans) = ""
        Next
        '==========Declare C1 objects=========
        Dim MasterTable As C1.C1Preview.RenderTable
        Dim DetailTable As C1.C1Preview.RenderTable
        '===== Initialize the object =====
        MasterTable = New C1.C1Preview.RenderTable(Pdoc)
        DetailTable = New C1.C1Preview.RenderTable(Pdoc)
        Pdoc.PageLayout.PageSettings.Landscape = True
        '' margins
        Pdoc.PageLayout.PageSettings.BottomMargin = ".3in"
        Pdoc.PageLayout.PageSettings.TopMargin = ".3in"
        Pdoc.PageLayout.PageSettings.RightMargin = ".3in"
        Pdoc.PageLayout.PageSettings.LeftMargin = ".3in"
        'Set font for report
        Pdoc.Style.FontName = "Times New Roman"
        'Go to the First Record
        SysVar.TSysValueTable.First()
        '' Set data for output table
        Pdoc.PageLayout.PageHeader = MasterTable
        ' The three header columns share the width in proportion and align left, centre and right,
        ' so the second row reads date, title and page counter across the page; as the page
        ' header, the table repeats on every page.
        MasterTable.Cols(0).SizingMode = C1.C1Preview.TableSizingModeEnum.Proportional
        MasterTable.Cols(1).SizingMode = C1.C1Preview.TableSizingModeEnum.Proportional
        MasterTable.Cols(2).SizingMode = C1.C1Preview.TableSizingModeEnum.Proportional
        MasterTable.Style.Spacing.Bottom = "2mm"
        MasterTable.Cols(0).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Left
        MasterTable.Cols(1).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Center
        MasterTable.Cols(2).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Right
        '' add header cells
        MasterTable.Cells(0, 0).SpanCols = 3
        MasterTable.Cells(0, 0).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Center
        ' The company name comes from the row that TSysValueTable.First made current.
        MasterTable.Cells(0, 0).Text = GetStrData(SysVar.TSysValueTable, "Company").ToString.Trim
        MasterTable.Cells(0, 0).Style.FontSize = 12
        MasterTable.Cells(0, 0).Style.FontBold = True
        MasterTable.Cells(0, 0).Style.FontUnderline = True
        MasterTable.Cells(1, 0).Text = "Date: " & Format(Date.Now.Date, "MMM dd, yyyy")
        MasterTable.Cells(1, 0).Style.FontSize = 10
        MasterTable.Cells(1, 0).Style.FontBold = True
        MasterTable.Cells(1, 1).Text = "A/P Payments List"
        MasterTable.Cells(1, 1).Style.FontSize = 10
        MasterTable.Cells(1, 1).Style.FontBold = True
        ' [PageNo] and [PageCount] are C1Preview tags that are replaced with numbers when Pdoc is
        ' generated.
        MasterTable.Cells(1, 2).Text = "Page: [PageNo] of  [PageCount]"
        MasterTable.Cells(1, 2).Style.FontSize = 10
        MasterTable.Cells(1, 2).Style.FontBold = True

        MasterTable.Cells(2, 0).SpanCols = 3
        MasterTable.Cells(2, 0).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Center
        ' The pickers are read directly; both callers have already made sure neither is empty.
        MasterTable.Cells(2, 0).Text = "From Payment Date: " & Format(C1DFromDate.Value, "MMM dd, yyyy") & " TO: " & Format(C1DToDate.Value, "MMM dd, yyyy")
        MasterTable.Cells(2, 0).Style.FontSize = 10
        MasterTable.Cells(2, 0).Style.FontBold = True
        'Reset the Row counter
        intI = 0
        'Set Filed Name for the Detail Part
        DetailTable.RowGroups(0, 1).PageHeader = True
        ' Row 0 holds the column titles; the row group set just above makes it repeat at the top
        ' of each page.
        DetailTable.Cells(0, 0).Text = "Vendor Code"
        DetailTable.Cells(0, 1).Text = "Vendor Name"
        DetailTable.Cells(0, 2).Text = "Rec. Date"
        DetailTable.Cells(0, 3).Text = "Payment Type"
        DetailTable.Cells(0, 4).Text = "Cheq. Date"
        DetailTable.Cells(0, 5).Text = "Cheque #"
        DetailTable.Cells(0, 6).Text = "Amount"

        DetailTable.Rows(0).Style.Font = New Font("TIMES NEW ROMAN", 9, FontStyle.Bold)
        DetailTable.Rows(0).Style.TextAlignVert = C1.C1Preview.AlignVertEnum.Center
        DetailTable.Rows(0).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Center
        DetailTable.Rows(0).Style.BackColor = Color.FromArgb(225, 225, 225)
        'Set Filed Width for the Detail Part
        DetailTable.Cols(0).Width = 1.5
        ' The seven column widths add up to 10.6 in the document's unit.
        DetailTable.Cols(1).Width = 3.1
        DetailTable.Cols(2).Width = 0.9
        DetailTable.Cols(3).Width = 1.6
        DetailTable.Cols(4).Width = 0.9
        DetailTable.Cols(5).Width = 1.5
        DetailTable.Cols(6).Width = 1.1
        DetailTable.Cols(6).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Right
        'Master table variables
        Dim ColmPos As Integer = 0
        Dim VendTrans As Long = 0
        'Detail table variable
        Dim VendName1 As String = ""
        'Read From File
        intI = 1
        sntTotal = 0
        'Display Message
        lblMsg.Visible = True
        lblMsg.Text = "Processing A/R Receipts List..."
        'Refresh Message
        lblMsg.Refresh()

        '===Get Payment FROM and TO Date===
        Dim ToDate As DateTime = C1DToDate.Value
        Dim FrDate As DateTime = C1DFromDate.Value
        'Active Index Order by Payment Date
        SysVar.TPayCashTable.ActiveIndex = "PAYCASH_PAYDATE"
        ' Empty vendor text selects all vendors in the date range; otherwise the filter also
        ' requires VENDOR to equal the padded code after PrepareStr.
        If SrchStr.ToString.Trim.Length > 0 Then
            SysVar.TPayCashTable.SetFilter("(PAYDATE >= '" & RetDBDateFormat(FrDate.Date) & "' AND PAYDATE <= '" & RetDBDateFormatTime(ToDate.Date) & "') AND VENDOR = " & PrepareStr(SrchStr.ToString), True)
        Else
            SysVar.TPayCashTable.SetFilter("PAYDATE >= '" & RetDBDateFormat(FrDate.Date) & "' AND PAYDATE <= '" & RetDBDateFormatTime(ToDate.Date) & "'", True)
        End If
        ' Filtered payments are walked in the PAYCASH_PAYDATE index order set above.
        SysVar.TPayCashTable.First()
        While SysVar.TPayCashTable.EndOfTable = False
            'Read the Vendor Code Field
            VendCode = GetStrData(SysVar.TPayCashTable, "Vendor").ToString
            'Read Payment Id
            VendTrans = GetInt64Data(SysVar.TPayCashTable, "PayTrans")
            'Find the Vendor name from the Vendor file or the payment Name field
            If VendCode.ToString.Trim.Length > 0 Then
                ' A payment with a vendor code shows the name from GetVendorName; one without a
                ' code shows the Name stored on the payment itself.
                VendName1 = GetVendorName(VendCode.ToString)
            Else
                VendName1 = GetStrData(SysVar.TPayCashTable, "Name").ToString.Trim
            End If
            lblMsg.Text = "Processing A/R Receipts List for: " & VendName1.ToString
            lblMsg.Refresh()
            'Display Information 
            DetailTable.Cells(intI, 0).Text = GetStrData(SysVar.TPayCashTable, "Vendor").ToString.Trim
            DetailTable.Cells(intI, 1).Text = VendName1.ToString.Trim
            ' A null date prints as a single space instead of a formatted date.
            If SysVar.TPayCashTable.Get("PayDate").IsNull Then
                DetailTable.Cells(intI, 2).Text = " "
            Else
                DetailTable.Cells(intI, 2).Text = Format(SysVar.TPayCashTable.Get("PayDate").Value, "MMM dd, yyyy")
            End If
            DetailTable.Cells(intI, 3).Text = GetStrData(SysVar.TPayCashTable, "PayType").ToString.Trim
            If SysVar.TPayCashTable.Get("CheqDate").IsNull Then
                DetailTable.Cells(intI, 4).Text = " "
            Else
                DetailTable.Cells(intI, 4).Text = Format(SysVar.TPayCashTable.Get("CheqDate").Value, "MMM dd, yyyy")
            End If
            DetailTable.Cells(intI, 5).Text = GetStrData(SysVar.TPayCashTable, "CheqNo").ToString.Trim
            ' Example: an amount of 1234567.5 prints as $1,234,567.50.
            DetailTable.Cells(intI, 6).Text = Format(GetDoubleData(SysVar.TPayCashTable, "Amount"), "$###,###,##0.00")
            DetailTable.Rows(intI).Style.Font = New Font("TIMES NEW ROMAN", 9, FontStyle.Bold)
            If GetStrData(SysVar.TPayCashTable, "Notes").ToString.Trim.Length > 0 Then
                ' A non-empty note adds a second row whose text starts at column 2 and spans
                ' columns 2 to 6.
                intI = intI + 1
                DetailTable.Cells(intI, 2).SpanCols = 5
                DetailTable.Cells(intI, 2).Text = GetStrData(SysVar.TPayCashTable, "Notes").ToString.Trim
                DetailTable.Rows(intI).Style.Font = New Font("TIMES NEW ROMAN", 9, FontStyle.Regular)
            End If
            'Sum of the Vendor Cheque Amount
            sntTotal = sntTotal + GetDoubleData(SysVar.TPayCashTable, "Amount")
            ' Rounding after each addition keeps the running total at two decimals.
            sntTotal = Math.Round(sntTotal, 2)
            'Calculate Total Amount for each Pay Type
            For ColmPos = 1 To MaxColm
                ' Each payment adds to the first pay type whose trimmed name equals its own; a
                ' payment whose type matches none adds to the grand total but to no breakdown
                ' line.
                If ArrPayType(ColmPos).ToString.Trim = GetStrData(SysVar.TPayCashTable, "PayType").ToString.Trim Then
                    ArrAmount(ColmPos) = ArrAmount(ColmPos) + GetDoubleData(SysVar.TPayCashTable, "Amount")
                    ArrAmount(ColmPos) = Math.Round(ArrAmount(ColmPos), 2)
                    Exit For
                End If
            Next
            'Increase the Row counter
            intI = intI + 1
            'Check Detail List Print or not
            If ChkDetail.Checked = True Then
                '==================Read Paid Invoice #'s================
                'Active DetTrans ID Index
                SysVar.TPayDetTable.ActiveIndex = "PAYDET_PAYTRANS"
                'Find Search Key in the Master File
                If SysVar.TPayDetTable.Find("PAYTRANS:" & VendTrans, "PAYDET_PAYTRANS", False, False) Then
                    'Read Detail Record
                    While GetInt64Data(SysVar.TPayDetTable, "PayTrans") = VendTrans And SysVar.TPayDetTable.EndOfTable = False
                        'Display Information 
                        DetailTable.Cells(intI, 5).Text = GetStrData(SysVar.TPayDetTable, "InvoiceNum").ToString.Trim
                        ' Invoice rows fill only columns 5 and 6 under their payment. Find
                        ' positions on the first detail row for this PayTrans, and the loop stops
                        ' at the first row with another PayTrans or at the table end, so it
                        ' depends on PAYDET_PAYTRANS keeping one payment's rows together.
                        DetailTable.Cells(intI, 6).Text = Format(GetDoubleData(SysVar.TPayDetTable, "Amount"), "$###,###,##0.00")
                        DetailTable.Rows(intI).Style.Font = New Font("TIMES NEW ROMAN", 9, FontStyle.Regular)
                        'Increase the Row counter
                        intI = intI + 1
                        SysVar.TPayDetTable.Next()
                    End While
                End If
            End If
            'Move to next record
            SysVar.TPayCashTable.Next()
        End While
        '' add total table cells
        DetailTable.Cells(intI, 0).SpanCols = 7
        'Increase the Row counter
        intI = intI + 1
        ' After the last payment row, one blank row spanning all seven columns separates the list
        ' from this total line.
        DetailTable.Cells(intI, 0).Text = " TOTAL PAYMENT:"
        DetailTable.Cells(intI, 6).Text = Format(sntTotal, "$###,###,##0.00")
        DetailTable.Rows(intI).Style.Font = New Font("TIMES NEW ROMAN", 9, FontStyle.Bold)
        'Increase the Row counter
        intI = intI + 1
        'Change Row Color
        DetailTable.Rows(intI).Style.BackColor = Color.FromArgb(225, 225, 225)
        'Increase the Row counter
        intI = intI + 1
        'Change Row Color
        DetailTable.Rows(intI).Style.BackColor = Color.FromArgb(225, 225, 225)
        'Increase the Row counter
        intI = intI + 1
        ' Two grey, empty rows precede the PAYMENT BREAKDOWN heading.
        DetailTable.Cells(intI, 0).SpanCols = 7
        DetailTable.Cells(intI, 0).Text = "PAYMENT BREAKDOWN"
        'Increase the Row counter
        intI = intI + 1
        'Reset Total Payment
        sntTotal = 0
        ' One line per pay type slot, including types with no payments, which show $0.00. The
        ' second total is rebuilt from these slots, so it is lower than the first whenever a
        ' payment's type matched no slot.
        For ColmPos = 1 To MaxColm
            DetailTable.Cells(intI, 0).SpanCols = 3
            DetailTable.Cells(intI, 3).Text = ArrPayType(ColmPos).ToString.Trim
            DetailTable.Cells(intI, 4).SpanCols = 2
            DetailTable.Cells(intI, 6).Text = Format(ArrAmount(ColmPos), "$###,###,##0.00")
            DetailTable.Rows(intI).Style.Font = New Font("TIMES NEW ROMAN", 9, FontStyle.Bold)
            'Increase the Row counter
            intI = intI + 1
            sntTotal = sntTotal + ArrAmount(ColmPos)
            sntTotal = Math.Round(sntTotal, 2)
        Next
        ' A blank spanning row separates the breakdown lines from their total.
        DetailTable.Cells(intI, 0).SpanCols = 7
        'Increase the Row counter
        intI = intI + 1
        DetailTable.Cells(intI, 3).Text = " TOTAL PAYMENT:"
        DetailTable.Cells(intI, 6).Text = Format(sntTotal, "$###,###,##0.00")
        DetailTable.Rows(intI).Style.Font = New Font("TIMES NEW ROMAN", 9, FontStyle.Bold)
        'Increase the Row counter
        intI = intI + 1
        '====Set detail printing style====
        DetailTable.CellStyle.FontSize = 9
        ' These table styles apply to every row filled above: 9 point cells with 1mm padding and
        ' 1pt black borders and grid lines.
        DetailTable.CellStyle.Padding.All = "1mm"
        DetailTable.Style.Borders.All = New LineDef("1pt", Color.Black)
        DetailTable.Style.GridLines.All = New LineDef("1pt", Color.Black)
        DetailTable.Style.GridLines.Horz = New LineDef("1pt", Color.Black)
        DetailTable.Style.GridLines.Vert = New LineDef("1pt", Color.Black)
        ' Adding the table to the body is the last step of the build; the caller's Pdoc.Generate
        ' lays it out.
        Pdoc.Body.Children.Add(DetailTable)
        'Free Memory
        DetailTable = Nothing
        MasterTable = Nothing
        intI = 0
        MaxColm = 0
        SrchStr = Nothing
        VendCode = Nothing
        PayTrans = 0
        sntTotal = 0
        ArrPayType = Nothing
        ArrAmount = Nothing
        ToDate = Nothing
        FrDate = Nothing
        ColmPos = 0
        VendTrans = 0
        VendName1 = Nothing
        ' Hides the progress label that was updated for each payment read.
        lblMsg.Visible = False
        ' The payment table is shared through SysVar, so its filter is removed and it is moved
        ' back to its first row for the other code that reads it.
        SysVar.TPayCashTable.ResetFilter()
        SysVar.TPayCashTable.First()
        GC.Collect()
    End Sub

End Class
