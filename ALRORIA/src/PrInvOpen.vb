' Builds and shows a landscape "open invoice" report for a date range and an optional customer
' code. The form reads the shared invoice, customer and system-value tables held in SysVar. The
' Preview and Print buttons share one sequence: check the dates, call PrintInvList to fill the
' form's Pdoc document, call Generate, hand Pdoc to PreviewNew, then Clear Pdoc. PrintInvList
' filters the invoice table by date, and by customer when one is given. It writes one group per
' customer with its open invoices and customer totals, then a grand-totals row. The customer box
' checks codes against the customer table and can open a lookup dialog.
#Region " Imports Statement "
Imports C1.C1Preview

Imports System.Drawing.Printing
Imports System.Data.OleDb
Imports System.Data.SqlClient
#End Region

Public Class PrInvOpen

#Region " PrInvOpen - Print Invoice Open LIST "

#Region " General Declaration - PrInvOpen "
    ''' <summary>
    ''' Opens the LookCust dialog, seeded with the current code. The selected code comes back
    ''' through the shared SysVar.iStrData and is copied into the box only when the dialog returns
    ''' OK.
    ''' </summary>
    Private Sub LookCustomer()

        ' Reset the shared value first, so a value left from an earlier lookup cannot be copied
        ' into the box by mistake.
        SysVar.iStrData = " "
        Dim vLook As New LookCust(txtCust_Code.Text.ToString, "CUSTID")
        If vLook.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            txtCust_Code.Text = SysVar.iStrData.ToString
        End If
        vLook.Dispose()

    End Sub
#End Region

#Region " Form - PrInvOpen "

    ''' <summary>
    ''' Pdoc is disposed only here, when the form closes. Between runs it is only cleared, so the
    ''' same document is reused for every preview and print.
    ''' </summary>
    Private Sub PrInvOpen_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        Pdoc.Dispose()
        GC.Collect()

    End Sub

    Private Sub PrInvOpen_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        ' Enter is turned into Tab, so pressing Enter moves focus to the next control instead of
        ' activating anything.
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SendKeys.Send("{Tab}")
        End If

    End Sub

    Private Sub PrInvOpen_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        'Tooltip
        ToolTip.SetToolTip(Me.btnExit, "Close and Exit Print Invoice List (Open)")
        ToolTip.SetToolTip(Me.btnPrint, "Print Open Invoice List directly to Printer")
        ToolTip.SetToolTip(Me.btnPreview, "Preview Open Invoice List")
        ToolTip.SetToolTip(Me.C1DFromDate, "Print From Invoice Date")
        ToolTip.SetToolTip(Me.C1DToDate, "Print To Invoice Date")
        ToolTip.SetToolTip(Me.ChkBadDebt, "Include Invoices Marked as Bad Debt")
        ToolTip.SetToolTip(Me.txtCust_Code, "Enter Customer Code - Press F5 or Double Click to Search / Browse Customer File")

        txtCust_Code.Clear()
        ' The default range covers the last 30 days: From is today's date minus 30 days and To is
        ' today. Neither value carries a time part.
        C1DFromDate.Value = DateAdd(DateInterval.Day, -30, Now.Date)
        C1DToDate.Value = Now.Date

        Cursor.Current = Cursors.Default

    End Sub

    Private Sub btnExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnExit.Click

        Me.Close()

    End Sub

    Private Sub btnPreview_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPreview.Click

        Dim vFDate As Date
        Dim vTDate As Date

        ' The To date is checked before the From date, so when both are empty only the To message
        ' appears. Each failed check leaves the report untouched.
        If C1DToDate.ValueIsDbNull Then
            MsgBox("Error in To Invoice Date!", MsgBoxStyle.OkOnly, "TO Invoice Date Validation")
            Exit Sub
        End If

        If C1DFromDate.ValueIsDbNull Then
            MsgBox("Error in From Invoice Date!", MsgBoxStyle.OkOnly, "From Invoice Date Validation")
            Exit Sub
        End If

        vFDate = CDate(C1DFromDate.Value)
        vTDate = CDate(C1DToDate.Value)

        ' Only the date parts are compared, so any time part is ignored. A range where From equals
        ' To is accepted and covers that single day.
        If vFDate.Date > vTDate.Date Then
            MsgBox("Error in Invoice Date Range!", MsgBoxStyle.OkOnly, "Invoice Date Range Validation")
            Exit Sub
        End If

        Cursor.Current = Cursors.WaitCursor

        ' The buttons stay disabled while the report is built and shown, so a second click cannot
        ' start another run on the same Pdoc and the same filtered invoice table.
        btnPreview.Enabled = False
        btnExit.Enabled = False
        btnPrint.Enabled = False

        ' The order is fixed: PrintInvList adds content, Generate lays it out, the preview shows
        ' it, and Clear empties Pdoc so the next run does not stack on the old content.
        PrintInvList()

        Pdoc.Generate()
        Dim Pre As New PreviewNew(Pdoc, "Print Invoice List (OPEN)", False)
        Pre.ShowDialog(Me)
        Pre.Dispose()

        ' PrintInvList adds a new table to Pdoc.Body on every call, so without this Clear the next
        ' report would also contain this one.
        Pdoc.Clear()
        GC.Collect()

        btnPreview.Enabled = True
        btnExit.Enabled = True
        btnPrint.Enabled = True

        Cursor.Current = Cursors.Default

        vFDate = CDate(Nothing)
        vTDate = CDate(Nothing)

    End Sub

    ''' <summary>
    ''' Runs the same validation and build sequence as the preview button. It differs only in the
    ''' PreviewNew call below.
    ''' </summary>
    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click

        Dim vFDate As Date
        Dim vTDate As Date

        If C1DToDate.ValueIsDbNull Then
            MsgBox("Error in To Invoice Date!", MsgBoxStyle.OkOnly, "TO Invoice Date Validation")
            Exit Sub
        End If

        If C1DFromDate.ValueIsDbNull Then
            MsgBox("Error in From Invoice Date!", MsgBoxStyle.OkOnly, "From Invoice Date Validation")
            Exit Sub
        End If

        vFDate = CDate(C1DFromDate.Value)
        vTDate = CDate(C1DToDate.Value)

        If vFDate.Date > vTDate.Date Then
            MsgBox("Error in Invoice Date Range!", MsgBoxStyle.OkOnly, "Invoice Date Range Validation")
            Exit Sub
        End If

        Cursor.Current = Cursors.WaitCursor

        btnPreview.Enabled = False
        btnExit.Enabled = False
        btnPrint.Enabled = False

        Cursor.Current = Cursors.WaitCursor
        PrintInvList()

        Pdoc.Generate()
        ' This call passes True as the third argument, where the preview passes False. It opens
        ' the window with Show, which returns at once, so the steps after it run without waiting
        ' for the window to close.
        Dim Pre As New PreviewNew(Pdoc, "Print Invoice List (OPEN)", True)
        Pre.Show(Me)
        Pre.Dispose()

        Pdoc.Clear()
        GC.Collect()

        Me.Focus()

        Cursor.Current = Cursors.Default

        btnPreview.Enabled = True
        btnExit.Enabled = True
        btnPrint.Enabled = True

        vFDate = CDate(Nothing)
        vTDate = CDate(Nothing)

    End Sub

#End Region

#Region " Control - txtCust_Code "

    Private Sub txtCust_Code_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCust_Code.DoubleClick

        LookCustomer()

    End Sub

    Private Sub txtCust_Code_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCust_Code.KeyDown

        If e.KeyCode = Keys.F5 Then
            e.Handled = True
            LookCustomer()
        End If

    End Sub

    ''' <summary>
    ''' Checks a typed customer code against the customer table and shows the company name in
    ''' lblCustName. The label is cleared first, so a stale name never stays next to a changed or
    ''' empty code.
    ''' </summary>
    Private Sub txtCust_Code_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtCust_Code.Validating

        Dim vCustomer As String = txtCust_Code.Text.ToString.ToUpper.Trim

        lblCustName.ResetText()

        ' An empty code skips the check entirely. PrintInvList treats an empty box as "all
        ' customers".
        If vCustomer.ToString.Length > 0 Then

            If vCustomer.ToString.Length < 20 Then
                ' Codes shorter than 20 characters are passed to SysFunc.FillInSpace with length
                ' 20 before the Find. PrintInvList shapes the code the same way for its filter.
                vCustomer = SysFunc.FillInSpace(vCustomer.ToString, 20)
            End If

            If SysVar.TCustomerTable.Find("CUST_ID:" & SysFunc.PrepareStr(vCustomer.ToString), "CUSTOMER_CUSTID", False, False) Then

                lblCustName.Text = DBFOpen.GetStrData(SysVar.TCustomerTable, "Company").ToString.Trim

            Else
                MsgBox("Customer Code NOT on File.", MsgBoxStyle.Critical, "Customer Code Validation")
                txtCust_Code.Clear()
                ' Cancelling keeps focus in the now empty box, so the user must enter a valid code
                ' or leave it blank before moving on.
                e.Cancel = True
            End If

        End If

        vCustomer = Nothing

    End Sub

#End Region
#End Region

#Region " Print Routine - PrInvOpen "

    ''' <summary>
    ''' Fills Pdoc with a page header (mTbl) and one body table (hTable). It walks the filtered
    ''' invoice table one customer group at a time, adding rows for open invoices and totals. It
    ''' moves the shared invoice table's index, filter and position, and it resets the filter at the
    ''' end. It writes to lblMsg as it goes.
    ''' </summary>
    Private Sub PrintInvList()
        '	'Purpose:	 Individual SOB "Print Invoice Open List"
        'Declaration
        Dim vIdx As Integer = 0
        Dim vComp As String = ""

        Dim vCustomer As String = ""
        Dim cCustomer As String = ""

        ' Both arrays use indexes 1 to 8 only; index 0 is never touched. The index order is Parts,
        ' Labour, SubTot, Gst, Pst, OtherTax1, OtherTax2, Total, so index n is printed in table
        ' column n+1. vTot holds one customer's sums and vTot_Cust holds the grand sums.
        Dim vTot(8) As Double
        Dim vTot_Cust(8) As Double

        Dim vInv As Long = 0

        vCustomer = txtCust_Code.Text.ToString.Trim

        ' The code is trimmed but not uppercased here. A non-empty result turns on the customer
        ' filter and the single-group exit further down.
        If vCustomer.ToString.Length > 0 Then
            If vCustomer.ToString.Length < 20 Then
                vCustomer = SysFunc.FillInSpace(vCustomer.ToString, 20)
            End If
        End If

        'Set Header
        Dim mTbl As New RenderTable(Pdoc)
        ' mTbl becomes the repeating page header. hTable holds the column titles, customer groups
        ' and totals, and is added to the body at the end.
        Dim hTable As New RenderTable(Pdoc)

        'Set the Margins
        Pdoc.PageLayout.PageSettings.Landscape = True
        Pdoc.PageLayout.PageSettings.BottomMargin = ".3in"
        Pdoc.PageLayout.PageSettings.TopMargin = ".3in"
        Pdoc.PageLayout.PageSettings.RightMargin = ".3in"
        Pdoc.PageLayout.PageSettings.LeftMargin = ".3in"

        'Set the Font Style
        Pdoc.Style.FontName = "Times New Roman"

        ' Moves to the first system-value record, so the Company read below comes from that
        ' record.
        SysVar.TSysValueTable.First()

        'Set Page Header
        Pdoc.PageLayout.PageHeader = mTbl
        ' The header has three proportional columns aligned left, center and right. Row 0 is the
        ' company name spanning all three, row 1 holds the date, title and page number, and row 2
        ' is the date range spanning all three.
        mTbl.Cols(0).SizingMode = TableSizingModeEnum.Proportional
        mTbl.Cols(1).SizingMode = TableSizingModeEnum.Proportional
        mTbl.Cols(2).SizingMode = TableSizingModeEnum.Proportional
        mTbl.Style.Spacing.Bottom = "2mm"
        mTbl.Cols(0).Style.TextAlignHorz = AlignHorzEnum.Left
        mTbl.Cols(1).Style.TextAlignHorz = AlignHorzEnum.Center
        mTbl.Cols(2).Style.TextAlignHorz = AlignHorzEnum.Right

        'Set Title Name and Company

        'Company Name
        mTbl.Cells(vIdx, 0).SpanCols = 3
        mTbl.Cells(vIdx, 0).Style.TextAlignHorz = AlignHorzEnum.Center
        mTbl.Cells(vIdx, 0).Text = DBFOpen.GetStrData(SysVar.TSysValueTable, "Company").ToString.Trim
        mTbl.Cells(vIdx, 0).Style.FontSize = 12
        mTbl.Cells(vIdx, 0).Style.FontBold = True
        mTbl.Cells(vIdx, 0).Style.FontUnderline = True

        'Second Header Row
        'Print Date
        mTbl.Cells(vIdx + 1, 0).Text = "Date: " & Format(Now.Date, "MMM dd, yyyy")
        mTbl.Cells(vIdx + 1, 0).Style.FontSize = 10
        mTbl.Cells(vIdx + 1, 0).Style.FontBold = True

        'Print Name
        mTbl.Cells(vIdx + 1, 1).Text = "INVOICE LIST (OPEN)"
        mTbl.Cells(vIdx + 1, 1).Style.FontSize = 10
        mTbl.Cells(vIdx + 1, 1).Style.FontBold = True

        'Print Page
        mTbl.Cells(vIdx + 1, 2).Text = "Page: " & "[PageNo]" & " of  " & "[PageCount]"
        ' [PageNo] and [PageCount] are C1 preview tags. They are replaced with the real page
        ' numbers when Pdoc is generated, not when this text is set.
        mTbl.Cells(vIdx + 1, 2).Style.FontSize = 10
        mTbl.Cells(vIdx + 1, 2).Style.FontBold = True

        'Print the From To Invoice Date: 
        mTbl.Cells(vIdx + 2, 0).SpanCols = 3
        mTbl.Cells(vIdx + 2, 0).Style.TextAlignHorz = AlignHorzEnum.Center
        mTbl.Cells(vIdx + 2, 0).Text = "From Invoice Date: " & Format(C1DFromDate.Value, "MMM dd, yyyy") & " TO: " & Format(C1DToDate.Value, "MMM dd, yyyy")
        mTbl.Cells(vIdx + 2, 0).Style.FontSize = 10
        mTbl.Cells(vIdx + 2, 0).Style.FontBold = True

        'Create the RenderTable for the Database and columns
        Dim hdrRow As Integer = 0
        vIdx = 0
        ' Marks row 0 of hTable as a header row, so the column titles repeat at the top of every
        ' page.
        hTable.RowGroups(0, 1).PageHeader = True 'True repeat (Header)

        'Print out the Header
        'InvDate	, Invoice	,Parts	    ,Labour	    ,SubTot	    ,Gst	    ,Pst	    ,OtherTax1	,OtherTax2	,TOTAL	

        hTable.Cells(hdrRow, 0).Text = "INV. DATE"
        hTable.Cells(hdrRow, 1).Text = "INVOICE"
        hTable.Cells(hdrRow, 2).Text = "PARTS"
        ' The spelling of the labour column title depends on SysFunc.RetIsItUS.
        hTable.Cells(hdrRow, 3).Text = IIf(SysFunc.RetIsItUS(), "LABOR", "LABOUR")
        hTable.Cells(hdrRow, 4).Text = "SUB-TOTAL"
        ' The GST column title is taken for the To date of the range, so the label follows the tax
        ' text in force on that date.
        hTable.Cells(hdrRow, 5).Text = SysFunc.GetTaxText("GST", CDate(C1DToDate.Text).Date).ToString.Trim
        hTable.Cells(hdrRow, 6).Text = SysVar.iPstText.ToString.Trim
        hTable.Cells(hdrRow, 7).Text = SysVar.iOtherTax1Text.ToString.Trim
        hTable.Cells(hdrRow, 8).Text = SysVar.iOtherTax2Text.ToString.Trim
        hTable.Cells(hdrRow, 9).Text = "TOTAL"

        'Change the width of the columns
        hTable.Cols(0).Width = 1.0
        hTable.Cols(1).Width = 0.8
        hTable.Cols(2).Width = 1.1
        hTable.Cols(3).Width = 1.0
        hTable.Cols(4).Width = 1.1
        hTable.Cols(5).Width = 1.1
        hTable.Cols(6).Width = 1.1
        hTable.Cols(7).Width = 1.1
        hTable.Cols(8).Width = 1.2
        hTable.Cols(9).Width = 1.1

        'Set the Bottom margin of the rows and the text alignments for specific rows
        hTable.Rows(0).Style.Font = New Font("TIMES NEW ROMAN", 9, FontStyle.Bold)
        hTable.Rows(0).Style.TextAlignVert = AlignVertEnum.Center
        hTable.Rows(0).Style.TextAlignHorz = AlignHorzEnum.Center
        hTable.Rows(0).Style.BackColor = Color.FromArgb(225, 225, 225)

        hTable.Cols(2).Style.TextAlignHorz = AlignHorzEnum.Right
        hTable.Cols(3).Style.TextAlignHorz = AlignHorzEnum.Right
        hTable.Cols(4).Style.TextAlignHorz = AlignHorzEnum.Right
        hTable.Cols(5).Style.TextAlignHorz = AlignHorzEnum.Right
        hTable.Cols(6).Style.TextAlignHorz = AlignHorzEnum.Right
        hTable.Cols(7).Style.TextAlignHorz = AlignHorzEnum.Right
        hTable.Cols(8).Style.TextAlignHorz = AlignHorzEnum.Right
        hTable.Cols(9).Style.TextAlignHorz = AlignHorzEnum.Right

        'Start doing the rest of the table
        vIdx = 1
        Dim vInvDate, vDateExist As Date
        Dim sum_inv As Long

        ' Grand totals start at zero once per run. Per-customer totals are reset at the top of
        ' each group.
        For sum_inv = 1 To 8
            vTot_Cust(sum_inv) = 0
        Next

        lblMsg.Visible = True
        lblMsg.Text = "Processing Invoice List..."
        lblMsg.Refresh()

        ' vInvDate holds the To date (the upper bound) and vDateExist holds the From date (the
        ' lower bound). The names do not follow that order.
        vInvDate = CDate(C1DToDate.Value)
        vDateExist = CDate(C1DFromDate.Value)

        'Start the Print Process
        SysVar.TInvoiceTable.ActiveIndex = "INVOICE_CUSTINV"

        'Set the Filter for Date Range
        If vCustomer.ToString.Trim.Length > 0 Then
            ' With a customer code, the filter adds CUST_ID to the date range, so only that
            ' customer's invoices stay visible. The second argument True is passed to both
            ' SetFilter calls.
            SysVar.TInvoiceTable.SetFilter("(INVDATE >= '" & SysFunc.RetDBDateFormat(vDateExist.Date) & "'" & " AND " & "INVDATE <= '" & SysFunc.RetDBDateFormatTime(vInvDate.Date) & "')" & " AND CUST_ID = " & SysFunc.PrepareStr(vCustomer.ToString), True)
        Else
            ' Without a customer code, only the invoice-date range limits the rows. Status, void
            ' and bad-debt checks happen row by row in the loop.
            SysVar.TInvoiceTable.SetFilter("INVDATE >= " & "'" & SysFunc.RetDBDateFormat(vDateExist.Date) & "'" & " AND " & "INVDATE <= " & "'" & SysFunc.RetDBDateFormatTime(vInvDate.Date) & "'", True)
        End If

        ' The index is set again after the filter and the table is moved to its first record, so
        ' the walk starts at the top of the filtered set.
        SysVar.TInvoiceTable.ActiveIndex = "INVOICE_CUSTINV"
        SysVar.TInvoiceTable.First()

        Dim bPrintCust_HDR As Boolean
        Dim bPrintFile As Boolean

        ' Each pass of the outer loop handles one customer group. The inner loop consumes the
        ' records, so the outer loop ends when the inner one reaches the end of the table.
        Do While SysVar.TInvoiceTable.EndOfTable = False 'ACTIVETABLE

            ' Clear the customer sums and the header flag, so each group's totals start from zero.
            For sum_inv = 1 To 8
                vTot(sum_inv) = 0
            Next
            bPrintCust_HDR = False

            ' The group key is the raw Cust_Id string, without trimming. A group is a run of
            ' consecutive records with exactly this value, so the grouping depends on the active
            ' index keeping each customer's invoices together.
            cCustomer = DBFOpen.GetStrData(SysVar.TInvoiceTable, "Cust_Id").ToString

            ' Print if BadDebt is false..Void is false also.
            Do While DBFOpen.GetStrData(SysVar.TInvoiceTable, "Cust_Id").ToString = (cCustomer.ToString) And Not SysVar.TInvoiceTable.EndOfTable 'ACTIVETABLE

                ' A record is printed unless its status is CLOSED (trimmed and uppercased), it is
                ' Void, or it is BadDebt while the bad-debt box is unchecked. With the box
                ' checked, bad-debt invoices are printed if they pass the other two checks.
                bPrintFile = True

                ' Print if BadDebt is false..Void is false also.
                If Not ChkBadDebt.Checked Then
                    If (DBFOpen.GetBooleanData(SysVar.TInvoiceTable, "BadDebt")) Then
                        bPrintFile = False
                    End If
                End If

                If DBFOpen.GetStrData(SysVar.TInvoiceTable, "InvStat").ToString.Trim.ToUpper = "CLOSED" Then
                    bPrintFile = False
                End If

                If DBFOpen.GetBooleanData(SysVar.TInvoiceTable, "Void") Then
                    bPrintFile = False
                End If

                If bPrintFile Then

                    vInv = DBFOpen.GetInt64Data(SysVar.TInvoiceTable, "Invoice")

                    ' The customer header row is written only before the first printable invoice
                    ' of a group. A customer whose invoices are all excluded gets no header and no
                    ' totals.
                    If Not bPrintCust_HDR Then
                        bPrintCust_HDR = True

                        lblMsg.Text = "Processing Customer: " & cCustomer.ToString.Trim
                        lblMsg.Refresh()
                        hTable.Cells(vIdx, 0).Style.Font = New Font("TIMES NEW ROMAN", 9, FontStyle.Bold)
                        hTable.Rows(vIdx).Style.BackColor = Color.FromArgb(225, 225, 225)
                        hTable.Cells(vIdx, 0).SpanCols = 10
                        vComp = ""

                        ' If the customer is not found, vComp stays empty and the header row
                        ' prints blank. The row is still added, shaded and spanning all ten
                        ' columns.
                        If SysVar.TCustomerTable.Find("CUST_ID:" & SysFunc.PrepareStr(cCustomer.ToString), _
                        "CUSTOMER_CUSTID", False, False) Then
                            vComp = DBFOpen.GetStrData(SysVar.TCustomerTable, "Company").ToString.Trim + "  " + cCustomer.ToString.Trim
                        End If

                        hTable.Cells(vIdx, 0).Text = vComp.ToString
                        vIdx += 1
                    End If

                    ' A null invoice date prints as a single space instead of failing in Format.
                    If SysVar.TInvoiceTable.Get("InvDate").IsNull Then
                        hTable.Cells(vIdx, 0).Text = " "
                    Else
                        hTable.Cells(vIdx, 0).Text = Format(SysVar.TInvoiceTable.Get("InvDate").Value, "MMM dd, yyyy")
                    End If

                    hTable.Cells(vIdx, 1).Text = vInv
                    ' Money cells use the format "$###,###,##0.00", so for example 1234.5 prints
                    ' as "$1,234.50" and 0 prints as "$0.00".
                    hTable.Cells(vIdx, 2).Text = Format(DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "Parts"), "$###,###,##0.00")
                    hTable.Cells(vIdx, 3).Text = Format(DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "Labour"), "$###,###,##0.00")
                    hTable.Cells(vIdx, 4).Text = Format(DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "SubTot"), "$###,###,##0.00")
                    hTable.Cells(vIdx, 5).Text = Format(DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "Gst"), "$###,###,##0.00")
                    hTable.Cells(vIdx, 6).Text = Format(DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "Pst"), "$###,###,##0.00")
                    hTable.Cells(vIdx, 7).Text = Format(DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "OtherTax1"), "$###,###,##0.00")
                    hTable.Cells(vIdx, 8).Text = Format(DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "OtherTax2"), "$###,###,##0.00")
                    hTable.Cells(vIdx, 9).Text = Format(DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "Total"), "$###,###,##0.00")

                    hTable.Rows(vIdx).Style.Font = New Font("TIMES NEW ROMAN", 9, FontStyle.Regular)

                    'Accumlate values
                    vTot(1) = vTot(1) + DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "Parts")
                    ' The sums use the same fields as the cells above, so each total row equals
                    ' the sum of the invoice rows printed above it.
                    vTot(2) = vTot(2) + DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "Labour")
                    vTot(3) = vTot(3) + DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "SubTot")
                    vTot(4) = vTot(4) + DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "Gst")
                    vTot(5) = vTot(5) + DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "Pst")
                    vTot(6) = vTot(6) + DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "OtherTax1")
                    vTot(7) = vTot(7) + DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "OtherTax2")
                    vTot(8) = vTot(8) + DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "Total")

                    vIdx = vIdx + 1
                End If

                ' The record pointer moves forward whether or not the row was printed. Without
                ' this step the inner loop would stay on one record forever.
                SysVar.TInvoiceTable.Next() 'ACTIVETABLE
            Loop

            ' After the invoices come an empty spanning row, the totals row and a shaded spacer.
            ' For a group starting at row 1 with 2 printed invoices: the header is at 1, invoices
            ' at 2 and 3, the blank at 4, totals at 5, the spacer at 6, and the next group starts
            ' at 7.
            If bPrintCust_HDR Then

                hTable.Cells(vIdx, 0).SpanCols = 10
                vIdx = vIdx + 1

                hTable.Cells(vIdx, 0).SpanCols = 2
                hTable.Cells(vIdx, 0).Text = " CUSTOMER TOTALS:"
                hTable.Cells(vIdx, 2).Text = Format(vTot(1), "$###,###,##0.00")
                hTable.Cells(vIdx, 3).Text = Format(vTot(2), "$###,###,##0.00")
                hTable.Cells(vIdx, 4).Text = Format(vTot(3), "$###,###,##0.00")
                hTable.Cells(vIdx, 5).Text = Format(vTot(4), "$###,###,##0.00")
                hTable.Cells(vIdx, 6).Text = Format(vTot(5), "$###,###,##0.00")
                hTable.Cells(vIdx, 7).Text = Format(vTot(6), "$###,###,##0.00")
                hTable.Cells(vIdx, 8).Text = Format(vTot(7), "$###,###,##0.00")
                hTable.Cells(vIdx, 9).Text = Format(vTot(8), "$###,###,##0.00")
                hTable.Rows(vIdx).Style.Font = New Font("TIMES NEW ROMAN", 9, FontStyle.Bold)
                vIdx = vIdx + 1

                ' Only groups that printed something add to the grand totals, so excluded invoices
                ' never reach them.
                For sum_inv = 1 To 8
                    vTot_Cust(sum_inv) += vTot(sum_inv)
                Next

                hTable.Rows(vIdx).Style.BackColor = Color.FromArgb(225, 225, 225)
                vIdx = vIdx + 1

                bPrintCust_HDR = False

            End If

            ' With a customer code, the filter already limits the table to that customer, so the
            ' loop stops after the first group instead of checking for more records.
            If vCustomer.ToString.Trim.Length > 0 Then
                Exit Do
            End If

        Loop

        'Print Grand Tots

        hTable.Cells(vIdx, 0).SpanCols = 10
        vIdx = vIdx + 1

        ' If no invoice passed the checks, this row still prints, with every amount "$0.00", right
        ' after the column titles and a blank row.
        hTable.Cells(vIdx, 0).SpanCols = 2
        hTable.Cells(vIdx, 0).Text = " GRAND TOTALS:"
        hTable.Cells(vIdx, 2).Text = Format(vTot_Cust(1), "$###,###,##0.00")
        hTable.Cells(vIdx, 3).Text = Format(vTot_Cust(2), "$###,###,##0.00")
        hTable.Cells(vIdx, 4).Text = Format(vTot_Cust(3), "$###,###,##0.00")
        hTable.Cells(vIdx, 5).Text = Format(vTot_Cust(4), "$###,###,##0.00")
        hTable.Cells(vIdx, 6).Text = Format(vTot_Cust(5), "$###,###,##0.00")
        hTable.Cells(vIdx, 7).Text = Format(vTot_Cust(6), "$###,###,##0.00")
        hTable.Cells(vIdx, 8).Text = Format(vTot_Cust(7), "$###,###,##0.00")
        hTable.Cells(vIdx, 9).Text = Format(vTot_Cust(8), "$###,###,##0.00")
        hTable.Rows(vIdx).Style.Font = New Font("TIMES NEW ROMAN", 9, FontStyle.Regular)
        vIdx = vIdx + 1

        'End
        hTable.CellStyle.FontSize = 9
        ' These cell styles and grid lines are applied after all rows exist, so they cover every
        ' row of hTable, header included.
        hTable.CellStyle.Padding.All = "1mm"
        hTable.Style.Borders.All = New LineDef("1pt", Color.Black)
        hTable.Style.GridLines.All = New LineDef("1pt", Color.Black)
        hTable.Style.GridLines.Horz = New LineDef("1pt", Color.Black)
        hTable.Style.GridLines.Vert = New LineDef("1pt", Color.Black)

        ' The table is added to the body here, but layout waits for Pdoc.Generate in the calling
        ' handler.
        Pdoc.Body.Children.Add(hTable)

        'Release the Table
        hTable = Nothing
        mTbl = Nothing

        lblMsg.Visible = False

        ' Clearing the filter returns the shared invoice table to its unfiltered view for other
        ' code that reads SysVar.TInvoiceTable.
        SysVar.TInvoiceTable.ResetFilter()
        ' CLEAR VARIABLE...

        vInvDate = CDate(Nothing)
        vDateExist = CDate(Nothing)

        vInv = 0

        sum_inv = 0
        bPrintCust_HDR = False
        bPrintFile = False

        vIdx = 0
        vComp = Nothing
        vCustomer = Nothing
        cCustomer = Nothing
        vTot = Nothing
        vTot_Cust = Nothing

        GC.Collect()

    End Sub


#End Region

End Class
