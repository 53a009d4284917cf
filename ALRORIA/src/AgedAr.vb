' Builds an accounts-receivable aging report as a C1 print document and shows, prints or e-mails
' it, in one of three layouts: a per-invoice list split into age columns, a list of only invoices
' older than 60 days, or a one-row-per-customer summary. Each builder queries TRANS for
' per-invoice balances up to the aging date and filters them against the invoice table. The kept
' invoices go into the INVAGE table in dsInv, and the builder then walks a sorted view of it,
' breaking on each change of customer code. Callers recreate INVAGE before a builder runs and
' clear Pdoc afterwards, because builders only ever append to both.
Imports System.Data.SqlClient
Imports VistaDB
Imports C1.C1Report
Imports C1.Win.C1FlexGrid
Imports C1.Win.C1Input
#Region " A/R Aging List "
Public Class AgedAr
    ''' <summary>
    ''' Chooses how the form behaves at load. When False, the form builds the customer summary at
    ''' once, previews it and closes itself. When True, it waits for the user to press a button.
    ''' FormClosing sets it back to False.
    ''' </summary>
    Private lToPrint As Boolean
    ''' <summary>
    ''' Holds the single INVAGE table that every report builder fills and then reads back through
    ''' its DefaultView. CreateToTTable replaces the whole DataSet, so it must have run before any
    ''' builder is called.
    ''' </summary>
    Private dsInv As DataSet
    ''' <summary>
    ''' The parameterless constructor is private, so code outside the form must go through the
    ''' Friend overload, which chains here so the designer controls exist before the flag is stored.
    ''' </summary>
    Private Sub New()
        InitializeComponent()
    End Sub
    ''' <summary>
    ''' Stores the flag that AgedAr_Load reads to decide between showing the summary at once and
    ''' waiting for the user.
    ''' </summary>
    Friend Sub New(ByVal lP As Boolean)
        Me.New()
        lToPrint = lP
    End Sub
    ''' <summary>
    ''' Resets the shared SysVar.iStrData to a single space before opening the customer lookup with
    ''' the current code. The text box is updated from that shared value only when the dialog
    ''' returns OK, so a cancelled lookup leaves the typed code as it was. Both F5 and double-click
    ''' on the code field come here.
    ''' </summary>
    Private Sub LookCustomer()
        SysVar.iStrData = " "
        Dim CUSTFrm As New LookCust(txtCust_Code.Text.ToString(), "CUSTID")
        If CUSTFrm.ShowDialog() = Windows.Forms.DialogResult.OK Then
            txtCust_Code.Text = SysVar.iStrData.ToString
        End If
        ' ShowDialog does not dispose a form when it closes, so the lookup form is disposed here
        ' explicitly.
        CUSTFrm.Dispose()
    End Sub
    ''' <summary>
    ''' Creates a fresh DataSet holding one table, INVAGE, which gets one row per outstanding
    ''' invoice. The row holds the invoice number, invoice date, invoice amount, outstanding
    ''' balance, customer code and customer name. Assigning the new DataSet to dsInv drops any rows
    ''' left from an earlier run, which is why every button calls this before a builder.
    ''' </summary>
    Private Sub CreateToTTable()
        Dim datinv As New DataTable("INVAGE")
        Dim column As DataColumn

        ' Create column 1: Invoice # .
        column = New DataColumn()
        column.DataType = System.Type.GetType("System.Int64")
        column.ColumnName = "INVOICE"
        ' ReadOnly only blocks edits once a row is stored in the table. The builders assign
        ' INVOICE on the detached NewRow before Rows.Add, which is allowed.
        column.ReadOnly = True
        ' Uniqueness stays off because the source query groups by customer and invoice, so the
        ' same invoice number can come back under more than one customer code.
        column.Unique = False
        ' Add the Column to the DataColumnCollection.
        datinv.Columns.Add(column)

        ' Create column 2: Invoice Date
        column = New DataColumn()
        ' Holds the invoice date from the invoice table, or today's date when the invoice record
        ' was not found or has no date. All age buckets are computed from this column.
        column.DataType = System.Type.GetType("System.DateTime")
        column.ColumnName = "INVDATE"
        column.ReadOnly = False
        column.Unique = False
        ' Add the Column to the DataColumnCollection.
        datinv.Columns.Add(column)

        ' Create column 3: Total
        column = New DataColumn()
        ' Full invoice amount from the invoice table, or 0 when the invoice record was not found.
        ' The reports total it separately from the outstanding balance.
        column.DataType = System.Type.GetType("System.Double")
        column.ColumnName = "TOTAL"
        column.ReadOnly = False
        column.Unique = False
        ' Add the Column to the DataColumnCollection.
        datinv.Columns.Add(column)

        ' Create column 4: Outstanding Balance
        column = New DataColumn()
        ' Net balance summed from TRANS up to the aging date, after small leftovers have been
        ' zeroed. Only nonzero values are ever stored here.
        column.DataType = System.Type.GetType("System.Double")
        column.ColumnName = "OUTSTAND"
        column.ReadOnly = False
        column.Unique = False
        ' Add the Column to the DataColumnCollection.
        datinv.Columns.Add(column)

        ' Create column 5: CUSTOMER ID
        column = New DataColumn()
        column.DataType = System.Type.GetType("System.String")
        column.ColumnName = "CUSTCODE"
        ' Matches the 20-character width the form uses for customer codes. A DataTable rejects a
        ' longer string with an exception when it is assigned to the row.
        column.MaxLength = 20
        column.ReadOnly = False
        column.Unique = False
        ' Add the Column to the DataColumnCollection.
        datinv.Columns.Add(column)

        ' Create column 6: CUSTOMER Name
        column = New DataColumn()
        column.DataType = System.Type.GetType("System.String")
        column.ColumnName = "CUSTNAME"
        ' Holds the upper-cased company name, or the trimmed code when the customer is unknown. It
        ' is the primary sort key, and a name over 50 characters would be rejected on assignment.
        column.MaxLength = 50
        column.ReadOnly = False
        column.Unique = False
        ' Add the Column to the DataColumnCollection.
        datinv.Columns.Add(column)

        ' Instantiate the DataSet variable.
        dsInv = New DataSet()
        ' Add the new DataTable to the DataSet.
        dsInv.Tables.Add(datinv)

        column = Nothing
    End Sub

    ''' <summary>
    ''' Releases dsInv and Pdoc when the form closes. Pdoc is set to Nothing afterwards, so no
    ''' report can be built or previewed on this form once closing has started.
    ''' </summary>
    Private Sub AgedAr_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        lToPrint = False
        dsInv.Dispose()
        Pdoc.Dispose()
        Pdoc = Nothing
        GC.Collect() 'force garbage collection to recover memory to the OS
    End Sub
    ''' <summary>
    ''' Lets the user move between fields with Enter by sending a Tab in its place. Other keys pass
    ''' through this handler unchanged.
    ''' </summary>
    Private Sub AgedAr_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True   'this suppresses further processing
            SendKeys.Send("{Tab}") 'replaces enter with tab
            Return
        End If
    End Sub
    ''' <summary>
    ''' Sets the tooltips, defaults the aging date to today and creates INVAGE before anything can
    ''' run a builder. When lToPrint is False, the summary is built with a status form showing,
    ''' generated and previewed modally. btnExit_Click then sets DialogResult, so the form closes
    ''' without user input.
    ''' </summary>
    Private Sub AgedAr_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ToolTip.SetToolTip(Me.btnExit, "Close and Exit Aged A/R List")
        ToolTip.SetToolTip(Me.btnPrint, "Print Aged A/R List directly to Printer")
        ToolTip.SetToolTip(Me.btnPreview, "Preview Aged A/R List")
        ToolTip.SetToolTip(Me.ChkOver45, "Check - to print Aging list > 60 days")
        ToolTip.SetToolTip(Me.C1DToDate, "Enter Aging To Invoice Date")
        ToolTip.SetToolTip(Me.txtCust_Code, "Enter Customer Code - Press F5 or Double Click to Search / Browse Customer File")

        'set aging to invoice date to today's date
        Me.C1DToDate.Value = Now.Date
        CreateToTTable() 'initialize temp datatable

        Cursor.Current = Cursors.Default
        If lToPrint = False Then
            Dim MyForm As New frmStatus
            MyForm.Show("Processing Aged Summary List.... Please wait.....")
            ' PrintSubTotals is called directly here, not through the ChkSummary/ChkOver45 choice
            ' the buttons use. This path therefore always produces the summary layout.
            Me.ChkOver45.Checked = False
            PrintSubTotals()
            ' Generate lays out the tables the builder has just added to Pdoc. It has to run
            ' before the document is handed to the preview form.
            Pdoc.Generate()
            MyForm.Dispose()
            Dim previewForm As New PreviewNew(Pdoc, "A/R Aging List", False)
            previewForm.ShowDialog(Me)
            'dispose of custom Preview form after closing
            previewForm.Dispose()
            ' Sets DialogResult to OK, which ends the form when it was opened with ShowDialog. The
            ' summary path therefore ends the form right after its preview closes.
            Call btnExit_Click(sender, e)
        End If
    End Sub

    ''' <summary>
    ''' Closes the form by setting DialogResult. FormClosing still runs and releases dsInv and Pdoc.
    ''' </summary>
    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub
    Private Sub txtCust_Code_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCust_Code.DoubleClick
        Call LookCustomer()
    End Sub
    Private Sub txtCust_Code_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCust_Code.KeyDown
        ' F5 opens the same customer lookup as a double-click. Marking the key handled keeps the
        ' text box from processing it as well.
        If e.KeyCode = Keys.F5 Then
            e.Handled = True   'this suppresses further processing
            Call LookCustomer()
            Return
        End If
    End Sub
    ''' <summary>
    ''' Checks a typed code against the customer index before focus can leave the field. The code is
    ''' upper-cased, trimmed and, when shorter than 20 characters, widened to 20 with
    ''' SysFunc.FillInSpace before the CUST_ID lookup. A match shows the company name and enables
    ''' e-mail. A miss warns, clears the field and cancels so focus stays in it. An empty field is
    ''' accepted with e-mail left disabled, and the builders then report every customer.
    ''' </summary>
    Private Sub txtCust_Code_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtCust_Code.Validating
        Dim lKeyID As String = Me.txtCust_Code.Text.ToString.ToUpper.Trim
        lblCustName.ResetText()
        btnEMail.Enabled = False
        If lKeyID.ToString.Length > 0 Then
            If lKeyID.ToString.Length < 20 Then
                lKeyID = SysFunc.FillInSpace(lKeyID.ToString, 20)
            End If
            ' The key is built as the field name, a colon and the PrepareStr form of the widened
            ' code, looked up in the CUSTOMER_CUSTID index. The same key shape is used for every
            ' customer lookup in this form.
            If SysVar.TCustomerTable.Find("CUST_ID:" & SysFunc.PrepareStr(lKeyID.ToString), "CUSTOMER_CUSTID", False, False) Then
                lblCustName.Text = DBFOpen.GetStrData(SysVar.TCustomerTable, "Company").ToString.Trim
                btnEMail.Enabled = True
            Else
                MsgBox("Customer Code NOT on File.", MsgBoxStyle.Critical, "Customer Code Validation")
                txtCust_Code.Clear()
                ' Cancelling Validating keeps the focus in the code field until a valid code is
                ' entered or the field is left empty.
                e.Cancel = True
            End If
        End If
        lKeyID = Nothing
    End Sub
    ''' <summary>
    ''' Builds the detailed aging layout. It prints one row per outstanding invoice with its balance
    ''' in one of four age columns, plus a heading and contact line for each known customer. After
    ''' each customer come a bold totals row and a shaded spacer, and a grand-totals row ends the
    ''' grid. It reads INVAGE, which the caller must have just recreated, and appends its grid to
    ''' Pdoc.Body, so Pdoc must be cleared between runs.
    ''' </summary>
    Private Sub PrAgedList()
        Dim r As Integer = 0 'row index
        Dim AccountName, sCust_ID, sName As String
        ' Dim x(6) gives slots 0 to 6, and only slots 1 to 6 are used. Slot 1 is invoice amounts,
        ' slots 2 to 5 are the four age buckets in column order, and slot 6 is the outstanding
        ' balance. Slot N is printed in grid column N + 1.
        Dim dSubBalTotal(6) As Double
        Dim dGrandBalTotal(6) As Double
        Dim dOutstBal As Double = 0
        Dim dTotalAmt As Double = 0
        Dim dInvDate As Date
        Dim lInvoice As Long = 0
        Dim j As Long = 0 'just counters
        Dim lPrintBlank As Boolean = False
        Dim lGotInvoice As Boolean = True

        ' A code typed on the form limits the query to one customer. It is widened to 20
        ' characters only when it is not empty, so an empty value stays empty and selects the
        ' all-customer query below.
        sCust_ID = Me.txtCust_Code.Text.ToString.Trim
        If sCust_ID.ToString.Length > 0 Then
            If sCust_ID.ToString.Length < 20 Then
                sCust_ID = SysFunc.FillInSpace(sCust_ID.ToString, 20)
            End If
        End If

        ' _table becomes the page header repeated on every page, while tableBody is the grid
        ' appended to the document body once all rows are filled.
        Dim _table As C1.C1Preview.RenderTable = New C1.C1Preview.RenderTable(Pdoc)
        Dim tableBody As C1.C1Preview.RenderTable = New C1.C1Preview.RenderTable(Pdoc)
        Pdoc.PageLayout.PageSettings.BottomMargin = ".3in"
        Pdoc.PageLayout.PageSettings.TopMargin = ".3in"
        Pdoc.PageLayout.PageSettings.RightMargin = ".3in"
        Pdoc.PageLayout.PageSettings.LeftMargin = ".3in"
        Pdoc.Style.FontName = "Times New Roman"
        ' Moves the system values table to its first record so the company name read for the
        ' header comes from that record.
        SysVar.TSysValueTable.First()

        '-----------------HEADER------------------------
        Pdoc.PageLayout.PageHeader = _table
        'easier than setting column widths
        _table.Cols(0).SizingMode = C1.C1Preview.TableSizingModeEnum.Auto
        _table.Cols(1).SizingMode = C1.C1Preview.TableSizingModeEnum.Auto
        _table.Cols(2).SizingMode = C1.C1Preview.TableSizingModeEnum.Auto
        'spacing between header and grid
        _table.Style.Spacing.Bottom = "2mm"

        'set alignment for columns
        _table.Cols(0).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Left
        _table.Cols(1).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Center
        _table.Cols(2).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Right

        'insert the company name at line1
        _table.Cells(0, 0).SpanCols = 3
        _table.Cells(0, 0).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Center
        _table.Cells(0, 0).Text = DBFOpen.GetStrData(SysVar.TSysValueTable, "Company").ToString.Trim
        _table.Cells(0, 0).Style.FontSize = 12
        _table.Cells(0, 0).Style.FontBold = True
        _table.Cells(0, 0).Style.FontUnderline = True

        'line2
        _table.Cells(1, 0).Text = "Date: " & Format(Now.Date, "MMM dd, yyyy")
        _table.Cells(1, 0).Style.FontBold = True

        _table.Cells(1, 1).Text = "A/R AGING LIST"
        _table.Cells(1, 1).Style.FontBold = True

        ' [PageNo] and [PageCount] are tags that the C1 preview engine replaces with page numbers
        ' when the document is generated.
        _table.Cells(1, 2).Text = "Page: [PageNo] of  [PageCount]"
        _table.Cells(1, 2).Style.FontBold = True
        _table.Rows(1).Style.FontSize = 10

        'line3
        _table.Cells(2, 0).SpanCols = 3
        _table.Cells(2, 0).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Center
        _table.Cells(2, 0).Text = "Aging To Invoice Date: " & Format(CDate(Me.C1DToDate.Value), "MMMM dd, yyyy")
        _table.Cells(2, 0).Style.FontBold = True
        _table.Rows(2).Style.FontSize = 10

        'set up columns group rows by customer code and add statements
        r = 0
        ' Marks row 0 as a header group so the column captions repeat at the top of each page the
        ' grid spans.
        tableBody.RowGroups(0, 1).PageHeader = True
        tableBody.Cells(r, 0).Text = "INV. DATE"
        tableBody.Cells(r, 1).Text = "INVOICE #"
        tableBody.Cells(r, 2).Text = "INVOICE AMT."
        tableBody.Cells(r, 3).Text = "CURRENT"
        tableBody.Cells(r, 4).Text = "30 - 45 DAYS"
        tableBody.Cells(r, 5).Text = "45 - 60 DAYS"
        tableBody.Cells(r, 6).Text = "> 60 DAYS"
        tableBody.Cells(r, 7).Text = "OUTSTANDING"
        ' Eight columns, indexed 0 to 7. The SpanCols = 8 on heading and spacer rows further down
        ' depends on this count, so they must change together.
        tableBody.Cols(0).Width = 0.9
        tableBody.Cols(1).Width = 0.85
        tableBody.Cols(2).Width = 1
        tableBody.Cols(3).Width = 1
        tableBody.Cols(4).Width = 1
        tableBody.Cols(5).Width = 1
        tableBody.Cols(6).Width = 1
        tableBody.Cols(7).Width = 1.15
        tableBody.Cols(2).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Right
        tableBody.Cols(3).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Right
        tableBody.Cols(4).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Right
        tableBody.Cols(5).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Right
        tableBody.Cols(6).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Right
        tableBody.Cols(7).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Right
        tableBody.Rows(0).Style.Font = New Font("TIMES NEW ROMAN", 10, FontStyle.Bold)
        tableBody.Rows(0).Style.TextAlignVert = C1.C1Preview.AlignVertEnum.Center
        tableBody.Rows(0).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Center
        tableBody.Rows(0).Style.BackColor = Color.FromArgb(225, 225, 225)

        'set table row to 1
        r = 1
        sName = ""
        Dim MyUnBoldFont As Font = New Font("TIMES NEW ROMAN", 9, FontStyle.Regular)
        Dim MyBoldFont As Font = New Font("TIMES NEW ROMAN", 10, FontStyle.Bold)
        'init balance totals
        For j = 1 To 6
            dGrandBalTotal(j) = 0
        Next j
        '
        lblMsg.Visible = True
        lblMsg.Text = "Processing Aging List..."
        lblMsg.Refresh()
        ' Fixed once here, so the SQL cut-off, the bad-debt test and the bucket edges all use the
        ' same aging date.
        Dim dAgingDate As Date = CDate(Me.C1DToDate.Value)
        dOutstBal = 0
        Dim sSql1, sCustID As String
        sSql1 = ""
        sCustID = ""
        If sCust_ID.ToString.Trim.Length > 0 Then
            ' Sums every TRANS line up to the aging date per customer and invoice, so charges and
            ' payments net into one balance per invoice. The HAVING clause drops invoices that net
            ' to exactly zero. PrepareStr's result is placed without quotes, so it has to supply
            ' any quoting for the code itself, while the date text is wrapped in quotes here.
            sSql1 = "SELECT CUST_ID, INVOICE, SUM(TOTAL) AS TOTBAL FROM TRANS WHERE CUST_ID = " & SysFunc.PrepareStr(sCust_ID.ToString)
            sSql1 = sSql1.ToString & " AND TRANSDATE <= '" & SysFunc.RetDBDateFormatTime(dAgingDate.Date) & "' GROUP BY CUST_ID, INVOICE HAVING SUM(TOTAL) <> 0"
        Else
            sSql1 = "SELECT CUST_ID, INVOICE, SUM(TOTAL) AS TOTBAL FROM TRANS WHERE TRANSDATE <= '" & SysFunc.RetDBDateFormatTime(dAgingDate.Date) & "' GROUP BY CUST_ID, INVOICE HAVING SUM(TOTAL) <> 0"
        End If
        ' ORDER BY only fixes the fetch order. The printed order comes later from the DataView
        ' sort on name, code and date.
        sSql1 = sSql1.ToString & " ORDER BY CUST_ID, INVOICE"
        ' The loop ends when Fill succeeds, or when Cancel is chosen on the error box, which
        ' leaves an empty TRANS table. Each Retry runs the same query again.
        Dim retry As Boolean = True
        Dim dsEx11 As New DataSet
        'VDB5 does not appear to ever drop connection to TRANS after first failure to SelSrchCommand
        While retry
            Try
                Using SelSrchCommand As New VistaDB.Provider.VistaDBCommand(sSql1.ToString, SysVar.TConn)
                    Using sda As New VistaDB.Provider.VistaDBDataAdapter()
                        sda.SelectCommand = SelSrchCommand
                        dsEx11 = New DataSet
                        sda.Fill(dsEx11, "TRANS")
                        retry = False
                    End Using
                End Using
            Catch sqlexc As Exception
                If MsgBox(sqlexc.Message, MsgBoxStyle.Critical Or MsgBoxStyle.RetryCancel, "A/R Transactions Database Connection - SQL Error") = MsgBoxResult.Cancel Then
                    retry = False
                    ' On Cancel, the result becomes a DataSet whose TRANS table has no rows. The
                    ' loop below then runs zero times, and the report prints only its headings and
                    ' zero grand totals.
                    dsEx11 = New DataSet
                    dsEx11.Tables.Add("TRANS")
                End If
            End Try
        End While
        Dim dtTrxRow As DataRow
        Dim i As Long = 0
        ' Each query row is one customer/invoice balance, and rows with a blank customer code are
        ' skipped. A found invoice is dropped when voided. It is also dropped when ChkBadDebt is
        ' unchecked and it is flagged bad debt with an AsOfBD on or before the aging date. A kept
        ' invoice takes its Total and InvDate from the invoice table. An invoice not found there
        ' is still kept, with amount 0 and today's date.
        For i = 0 To dsEx11.Tables("TRANS").Rows.Count - 1
            sCustID = dsEx11.Tables("TRANS").Rows(i).Item("CUST_ID").ToString.Trim
            If sCustID.ToString.Trim.Length > 0 Then
                lInvoice = CLng(dsEx11.Tables("TRANS").Rows(i).Item("INVOICE"))
                If sCustID.ToString.Length < 20 Then
                    sCustID = SysFunc.FillInSpace(sCustID.ToString, 20)
                End If
                'init
                lGotInvoice = True
                dOutstBal = 0
                dTotalAmt = 0
                ' Today's date is only the default and is replaced by InvDate when the invoice is
                ' found and has one. An invoice missing from the invoice table therefore ages from
                ' today.
                dInvDate = CDate(Now.Date)
                dOutstBal = CDbl(dsEx11.Tables("TRANS").Rows(i).Item("TOTBAL"))
                If SysVar.TInvoiceTable.Find("INVOICE:" & lInvoice, "INVOICE_INVOICE", False, False) Then
                    'ptr if chkbaddebt.checked = false then do not include any bad debt transactions that are marked as bad debt and deemed as bad debt 
                    'as of aging date or before
                    If ChkBadDebt.Checked = False AndAlso DBFOpen.GetBooleanData(SysVar.TInvoiceTable, "BadDebt") = True Then
                        ' A bad-debt invoice with a null AsOfBD is kept. So is one whose write-off
                        ' date falls after the aging date, so a report aged to an earlier date
                        ' still shows it as owing.
                        If SysVar.TInvoiceTable.Get("AsOfBD").IsNull = False Then
                            If SysVar.TInvoiceTable.Get("AsOfBd").Value <= dAgingDate.Date Then
                                lGotInvoice = False
                            End If
                        End If
                    End If
                    If DBFOpen.GetBooleanData(SysVar.TInvoiceTable, "Void") = True Then
                        lGotInvoice = False
                    End If
                    If lGotInvoice = True Then
                        dTotalAmt = DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "Total")
                        If SysVar.TInvoiceTable.Get("InvDate").IsNull = False Then
                            dInvDate = CDate(SysVar.TInvoiceTable.Get("InvDate").Value)
                        End If
                    End If
                End If
                If lGotInvoice = True Then
                    ' The tolerances differ by sign: a positive balance under 0.10 and a negative
                    ' one down to -0.20 both count as zero. For example, 0.09 and -0.15 become 0
                    ' and the invoice is left out, while 0.10 and -0.25 are kept and printed.
                    If dOutstBal > 0 And dOutstBal < 0.1 Then  'clear pennies
                        dOutstBal = 0
                    End If
                    If dOutstBal < 0 And dOutstBal >= -0.2 Then  'clear pennies
                        dOutstBal = 0
                    End If
                    ' Only rows passing this test enter INVAGE, so every row the print loop reads
                    ' later has a nonzero balance.
                    If dOutstBal <> 0 Then    'modify to show only outstanding invoices 
                        ' The name defaults to the trimmed code and is replaced by the upper-cased
                        ' company name when the customer exists. Since the name is the first sort
                        ' key, unknown customers sort by their code text among the names.
                        sName = sCustID.ToString.Trim
                        If SysVar.TCustomerTable.Find("CUST_ID:" & SysFunc.PrepareStr(sCustID.ToString), "CUSTOMER_CUSTID", False, False) Then
                            sName = DBFOpen.GetStrData(SysVar.TCustomerTable, "Company").ToString.Trim.ToUpper
                        End If
                        'data grid
                        dtTrxRow = dsInv.Tables("INVAGE").NewRow
                        dtTrxRow("INVOICE") = lInvoice
                        dtTrxRow("INVDATE") = dInvDate
                        dtTrxRow("TOTAL") = dTotalAmt
                        dtTrxRow("OUTSTAND") = dOutstBal
                        dtTrxRow("CUSTCODE") = sCustID.ToString.Trim
                        dtTrxRow("CUSTNAME") = sName.ToString.Trim
                        dsInv.Tables("INVAGE").Rows.Add(dtTrxRow)
                    End If
                End If
            End If
        Next

        'DATA FEED IS NOT SORTED BY ACCOUNT NAME
        '    SO SEARCH ITERATIVELY BY INVOICE AND CUSTOMER CODE TO PRINT CORRECTLY
        Dim dtView As DataView = dsInv.Tables("INVAGE").DefaultView
        ' Sorting by name first lists customers alphabetically. Code comes second so two customers
        ' with the same name stay apart for the code-based break below. Date comes last so each
        ' customer's invoices run oldest first.
        dtView.Sort = "CUSTNAME, CUSTCODE, INVDATE"
        lPrintBlank = False
        sCustID = ""
        ' Control-break loop in which lPrintBlank is True once the current customer has started
        ' printing. When the next row's trimmed code differs, the previous customer's totals are
        ' flushed before sCustID is overwritten, so the totals label still carries the previous
        ' code. The first row never flushes because lPrintBlank starts False.
        For i = 0 To dtView.Count - 1
            If sCustID.ToString.Trim <> dtView.Item(i).Item("CUSTCODE").ToString.Trim And lPrintBlank = True Then

                'print customer account totals
                tableBody.Cells(r, 0).SpanCols = 2
                tableBody.Cells(r, 0).Text = sCustID.ToString.Trim & "  TOTALS:"
                tableBody.Cells(r, 2).Text = Format(dSubBalTotal(1), "$###,###,##0.00")
                tableBody.Cells(r, 3).Text = Format(dSubBalTotal(2), "$###,###,##0.00")
                tableBody.Cells(r, 4).Text = Format(dSubBalTotal(3), "$###,###,##0.00")
                tableBody.Cells(r, 5).Text = Format(dSubBalTotal(4), "$###,###,##0.00")
                tableBody.Cells(r, 6).Text = Format(dSubBalTotal(5), "$###,###,##0.00")
                tableBody.Cells(r, 7).Text = Format(dSubBalTotal(6), "$###,###,##0.00")
                tableBody.Rows(r).Style.Font = MyBoldFont
                r = r + 1

                'add customer account subtotals
                For j = 1 To 6
                    ' Grand totals are fed only from subtotals at each flush. That is why the last
                    ' customer needs its own flush after the loop.
                    dGrandBalTotal(j) = dGrandBalTotal(j) + dSubBalTotal(j)
                Next j

                'add a blank row between customers 
                tableBody.Cells(r, 0).SpanCols = 8
                tableBody.Cells(r, 0).Text = " "
                tableBody.Rows(r).Style.BackColor = Color.FromArgb(225, 225, 225)
                r = r + 1

                'reinit sub totals and flag
                For j = 1 To 6
                    dSubBalTotal(j) = 0
                Next j
                lPrintBlank = False
            End If


            ' Codes are compared trimmed, while the widened copy is what the customer Find below
            ' is given.
            sCustID = dtView.Item(i).Item("CUSTCODE").ToString.Trim
            lInvoice = CLng(dtView.Item(i).Item("INVOICE"))
            If sCustID.ToString.Length < 20 Then
                sCustID = SysFunc.FillInSpace(sCustID.ToString, 20)
            End If
            dOutstBal = 0
            dTotalAmt = 0
            dOutstBal = CDbl(dtView.Item(i).Item("OUTSTAND"))
            dTotalAmt = CDbl(dtView.Item(i).Item("TOTAL"))
            ' Always true for INVAGE rows, because only nonzero balances were added.
            If dOutstBal <> 0 Then
                ' On the first invoice of a new customer, it prints a shaded name-and-code line
                ' and a contact, telephone, fax and cell line, but only when the customer exists.
                ' An unknown code still gets invoice rows and a totals row, just without the
                ' heading lines.
                If lPrintBlank = False Then
                    lPrintBlank = True
                    lblMsg.Text = "Processing Customer: " & sCustID.ToString.Trim
                    lblMsg.Refresh()
                    AccountName = ""
                    If SysVar.TCustomerTable.Find("CUST_ID:" & SysFunc.PrepareStr(sCustID.ToString), "CUSTOMER_CUSTID", False, False) Then
                        AccountName = DBFOpen.GetStrData(SysVar.TCustomerTable, "Company").ToString.Trim & "  " & sCustID.ToString.Trim
                        tableBody.Cells(r, 0).SpanCols = 8
                        tableBody.Cells(r, 0).Text = AccountName.ToString
                        tableBody.Rows(r).Style.Font = MyBoldFont
                        tableBody.Rows(r).Style.BackColor = Color.FromArgb(225, 225, 225)
                        r = r + 1
                        tableBody.Cells(r, 0).SpanCols = 8
                        AccountName = ""
                        If DBFOpen.GetStrData(SysVar.TCustomerTable, "Contact").ToString.Trim.Length > 0 Then
                            AccountName = DBFOpen.GetStrData(SysVar.TCustomerTable, "Contact").ToString.Trim
                        End If
                        ' Each number goes through ReturnPhoneFormat. With no contact, the text
                        ' starts with spaces before the telephone label, which the Trim below
                        ' removes.
                        AccountName = AccountName.ToString & "   TELEPHONE: " & SysFunc.ReturnPhoneFormat(DBFOpen.GetStrData(SysVar.TCustomerTable, "Phone").ToString) & "   FAX: " & SysFunc.ReturnPhoneFormat(DBFOpen.GetStrData(SysVar.TCustomerTable, "Fax").ToString) & "   Cell: " & SysFunc.ReturnPhoneFormat(DBFOpen.GetStrData(SysVar.TCustomerTable, "CellNo").ToString)
                        tableBody.Cells(r, 0).Text = AccountName.ToString.Trim
                        tableBody.Rows(r).Style.Font = MyBoldFont
                        tableBody.Rows(r).Style.BackColor = Color.FromArgb(225, 225, 225)
                        r = r + 1
                    End If
                End If

                dInvDate = CDate(dtView.Item(i).Item("INVDATE"))
                tableBody.Cells(r, 0).Text = Format(dInvDate, "MMM dd, yyyy")
                tableBody.Cells(r, 1).Text = Format(lInvoice, "######0")
                ' Column 2 and subtotal slot 1 carry the full invoice amount, which can differ
                ' from the outstanding balance when the invoice is partly paid. An invoice missing
                ' from the invoice table contributes 0 here.
                tableBody.Cells(r, 2).Text = Format(dTotalAmt, "$###,###,##0.00")
                ' All four age cells start as 0.00, and exactly one is overwritten with the
                ' balance below, so the balance is never split across buckets.
                tableBody.Cells(r, 3).Text = "0.00"
                tableBody.Cells(r, 4).Text = "0.00"
                tableBody.Cells(r, 5).Text = "0.00"
                tableBody.Cells(r, 6).Text = "0.00"

                'sub totals
                'add to customer sub total
                dSubBalTotal(1) = dSubBalTotal(1) + dTotalAmt

                'aging days
                Dim mydate As Date = dInvDate.Date()
                ' The edges are inclusive, measured back from the aging date. An invoice 30 days
                ' old is CURRENT and one 31 to 45 days old falls under 30 - 45. Invoices 46 to 60
                ' days old fall under 45 - 60, and 61 days or older under > 60. For example, an
                ' invoice 40 days old fails the 30-day test but passes the 45-day one.
                If (mydate >= DateAdd(DateInterval.Day, -30, dAgingDate.Date)) Then
                    tableBody.Cells(r, 3).Text = Format(dOutstBal, "$###,###,##0.00")
                    dSubBalTotal(2) = dSubBalTotal(2) + dOutstBal
                Else
                    If (mydate >= DateAdd(DateInterval.Day, -45, dAgingDate.Date)) Then
                        tableBody.Cells(r, 4).Text = Format(dOutstBal, "$###,###,##0.00")
                        dSubBalTotal(3) = dSubBalTotal(3) + dOutstBal
                    Else
                        If (mydate >= DateAdd(DateInterval.Day, -60, dAgingDate.Date)) Then
                            tableBody.Cells(r, 5).Text = Format(dOutstBal, "$###,###,##0.00")
                            dSubBalTotal(4) = dSubBalTotal(4) + dOutstBal
                        Else
                            tableBody.Cells(r, 6).Text = Format(dOutstBal, "$###,###,##0.00")
                            dSubBalTotal(5) = dSubBalTotal(5) + dOutstBal
                        End If
                    End If
                End If
                'outstanding balance
                tableBody.Cells(r, 7).Text = Format(dOutstBal, "$###,###,##0.00")
                ' The outstanding column is added for every printed invoice, so for each customer
                ' it equals the sum of the four age columns.
                dSubBalTotal(6) = dSubBalTotal(6) + dOutstBal
                tableBody.Rows(r).Style.Font = MyUnBoldFont
                r = r + 1
            End If
        Next


        'print last customer account
        If lPrintBlank = True Then

            'add customer account total
            'print customer account totals
            tableBody.Cells(r, 0).SpanCols = 2
            ' Flushes the last customer. The loop only flushes on a change of code, so without
            ' this block the final customer's totals row and its share of the grand totals would
            ' be missing.
            tableBody.Cells(r, 0).Text = sCustID.ToString.Trim & "  TOTALS:"
            tableBody.Cells(r, 2).Text = Format(dSubBalTotal(1), "$###,###,##0.00")
            tableBody.Cells(r, 3).Text = Format(dSubBalTotal(2), "$###,###,##0.00")
            tableBody.Cells(r, 4).Text = Format(dSubBalTotal(3), "$###,###,##0.00")
            tableBody.Cells(r, 5).Text = Format(dSubBalTotal(4), "$###,###,##0.00")
            tableBody.Cells(r, 6).Text = Format(dSubBalTotal(5), "$###,###,##0.00")
            tableBody.Cells(r, 7).Text = Format(dSubBalTotal(6), "$###,###,##0.00")
            tableBody.Rows(r).Style.Font = MyBoldFont
            r = r + 1

            'add customer account subtotals
            For j = 1 To 6
                dGrandBalTotal(j) = dGrandBalTotal(j) + dSubBalTotal(j)
            Next j

            'add a blank row between customers 
            tableBody.Cells(r, 0).SpanCols = 8
            tableBody.Cells(r, 0).Text = " "
            tableBody.Rows(r).Style.BackColor = Color.FromArgb(225, 225, 225)
            r = r + 1
            lPrintBlank = False
        End If
        ' Adds an unshaded spacer row, then grand totals, which are the sums of all flushed
        ' customer subtotals in the same column layout as the customer totals rows.
        tableBody.Cells(r, 0).SpanCols = 8
        tableBody.Cells(r, 0).Text = " "
        r = r + 1
        tableBody.Cells(r, 0).SpanCols = 2
        tableBody.Cells(r, 0).Text = " GRAND TOTALS:"
        ' With this mask, 1234.5 prints as $1,234.50 and 0 prints as $0.00.
        tableBody.Cells(r, 2).Text = Format(dGrandBalTotal(1), "$###,###,##0.00")
        tableBody.Cells(r, 3).Text = Format(dGrandBalTotal(2), "$###,###,##0.00")
        tableBody.Cells(r, 4).Text = Format(dGrandBalTotal(3), "$###,###,##0.00")
        tableBody.Cells(r, 5).Text = Format(dGrandBalTotal(4), "$###,###,##0.00")
        tableBody.Cells(r, 6).Text = Format(dGrandBalTotal(5), "$###,###,##0.00")
        tableBody.Cells(r, 7).Text = Format(dGrandBalTotal(6), "$###,###,##0.00")
        r = r + 1

        '----------------------------------FOOTER-----------------------------------
        ' Add the tableBody to the document body !!!!!!!
        tableBody.CellStyle.FontSize = 9
        tableBody.CellStyle.Padding.All = "1mm"
        tableBody.Style.Borders.All = New C1.C1Preview.LineDef("1pt", System.Drawing.Color.Black)
        tableBody.Style.GridLines.All = New C1.C1Preview.LineDef("1pt", System.Drawing.Color.Black)
        tableBody.Style.GridLines.Horz = New C1.C1Preview.LineDef("1pt", System.Drawing.Color.Black)
        tableBody.Style.GridLines.Vert = New C1.C1Preview.LineDef("1pt", System.Drawing.Color.Black)
        Pdoc.Body.Children.Add(tableBody)
        tableBody = Nothing
        _table = Nothing
        '-----------------------------
        'default variables
        r = 0
        AccountName = Nothing
        sCust_ID = Nothing
        sName = Nothing
        'arrays
        dSubBalTotal = Nothing
        dGrandBalTotal = Nothing
        'doubles
        dOutstBal = 0
        dTotalAmt = 0
        'dates
        dAgingDate = Nothing
        dInvDate = Nothing
        'long 
        lInvoice = 0
        j = 0 'just counters
        i = 0
        'bools
        lPrintBlank = False
        lGotInvoice = False
        'fonts
        MyUnBoldFont = Nothing
        MyBoldFont = Nothing
        'datasets
        dsEx11 = Nothing
        dtView = Nothing
        dtTrxRow = Nothing
        'strings
        sCustID = Nothing
        sSql1 = Nothing
        retry = False
        ' Hides the progress label shown while this builder ran.
        lblMsg.Visible = False
    End Sub
    ''' <summary>
    ''' Follows the same data path as PrAgedList but prints only invoices dated more than 60 days
    ''' before the aging date, in a five-column grid. A customer appears only once one of its
    ''' invoices qualifies, so customers with nothing over 60 days produce no rows at all. Its
    ''' totals slots are 1 for invoice amounts, 2 for the &gt; 60 column and 3 for outstanding, and
    ''' slots 2 and 3 always match because both take the same balance.
    ''' </summary>
    Private Sub PrAged45()
        Dim r As Integer = 0 'row index
        Dim AccountName, sCust_ID, sName As String
        Dim dOutstBal, dTotalAmt As Double
        Dim dSubBalTotal(3) As Double
        Dim dGrandBalTotal(3) As Double
        Dim dInvDate As Date
        Dim lInvoice, j As Long
        Dim lPrintBlank As Boolean
        Dim lGotInvoice As Boolean
        sCust_ID = Me.txtCust_Code.Text.ToString.Trim
        If sCust_ID.ToString.Length > 0 Then
            If sCust_ID.ToString.Length < 20 Then
                sCust_ID = SysFunc.FillInSpace(sCust_ID.ToString, 20)
            End If
        End If

        Dim _table As C1.C1Preview.RenderTable = New C1.C1Preview.RenderTable(Pdoc)
        Dim tableBody As C1.C1Preview.RenderTable = New C1.C1Preview.RenderTable(Pdoc)
        Pdoc.PageLayout.PageSettings.BottomMargin = ".3in"
        Pdoc.PageLayout.PageSettings.TopMargin = ".3in"
        Pdoc.PageLayout.PageSettings.RightMargin = ".3in"
        Pdoc.PageLayout.PageSettings.LeftMargin = ".3in"
        Pdoc.Style.FontName = "Times New Roman"
        SysVar.TSysValueTable.First()

        '----------------------------------HEADER------------------------
        Pdoc.PageLayout.PageHeader = _table
        'easier than setting column widths
        _table.Cols(0).SizingMode = C1.C1Preview.TableSizingModeEnum.Auto
        _table.Cols(1).SizingMode = C1.C1Preview.TableSizingModeEnum.Auto
        _table.Cols(2).SizingMode = C1.C1Preview.TableSizingModeEnum.Auto
        'spacing between header and grid
        _table.Style.Spacing.Bottom = "2mm"

        'set alignment for columns
        _table.Cols(0).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Left
        _table.Cols(1).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Center
        _table.Cols(2).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Right

        'insert the company name at line1
        _table.Cells(0, 0).SpanCols = 3
        _table.Cells(0, 0).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Center
        _table.Cells(0, 0).Text = DBFOpen.GetStrData(SysVar.TSysValueTable, "Company").ToString.Trim
        _table.Cells(0, 0).Style.FontSize = 12
        _table.Cells(0, 0).Style.FontBold = True
        _table.Cells(0, 0).Style.FontUnderline = True

        'line2
        _table.Cells(1, 0).Text = "Date: " & Format(Now.Date, "MMM dd, yyyy")
        _table.Cells(1, 0).Style.FontSize = 10
        _table.Cells(1, 0).Style.FontBold = True

        _table.Cells(1, 1).Text = "A/R AGING LIST > 60 DAYS"
        _table.Cells(1, 1).Style.FontSize = 10
        _table.Cells(1, 1).Style.FontBold = True

        _table.Cells(1, 2).Text = "Page: [PageNo] of  [PageCount]"
        _table.Cells(1, 2).Style.FontSize = 10
        _table.Cells(1, 2).Style.FontBold = True

        'line3
        _table.Cells(2, 0).SpanCols = 3
        _table.Cells(2, 0).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Center
        _table.Cells(2, 0).Text = "Aging To Invoice Date: " & Format(CDate(Me.C1DToDate.Value), "MMMM dd, yyyy")
        _table.Cells(2, 0).Style.FontSize = 10
        _table.Cells(2, 0).Style.FontBold = True

        'set up columns group rows by customer code and add statements
        r = 0
        tableBody.RowGroups(0, 1).PageHeader = True
        tableBody.Cells(r, 0).Text = "INVOICE DATE"
        tableBody.Cells(r, 1).Text = "INVOICE #"
        tableBody.Cells(r, 2).Text = "INVOICE AMOUNT"
        tableBody.Cells(r, 3).Text = "> 60 DAYS"
        tableBody.Cells(r, 4).Text = "OUTSTANDING"
        ' Five columns, indexed 0 to 4. Heading and spacer rows below use SpanCols = 5 to match.
        tableBody.Cols(0).Width = 1.4
        tableBody.Cols(1).Width = 1.3
        tableBody.Cols(2).Width = 1.4
        tableBody.Cols(3).Width = 1.4
        tableBody.Cols(4).Width = 1.5
        tableBody.Cols(2).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Right
        tableBody.Cols(3).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Right
        tableBody.Cols(4).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Right
        tableBody.Rows(0).Style.Font = New Font("TIMES NEW ROMAN", 10, FontStyle.Bold)
        tableBody.Rows(0).Style.TextAlignVert = C1.C1Preview.AlignVertEnum.Center
        tableBody.Rows(0).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Center
        tableBody.Rows(0).Style.BackColor = Color.FromArgb(225, 225, 225)

        'set table row to 1
        r = 1
        sName = ""
        Dim MyUnBoldFont As Font = New Font("TIMES NEW ROMAN", 9, FontStyle.Regular)
        Dim MyBoldFont As Font = New Font("TIMES NEW ROMAN", 10, FontStyle.Bold)
        'init balance totals
        For j = 1 To 3
            dGrandBalTotal(j) = 0
        Next j
        '
        lblMsg.Visible = True
        lblMsg.Text = "Processing Aging List..."
        lblMsg.Refresh()
        Dim dAgingDate As Date = CDate(Me.C1DToDate.Value)
        Dim sSql1, sCustID As String
        sSql1 = ""
        sCustID = ""
        If sCust_ID.ToString.Trim.Length > 0 Then
            ' Same query as PrAgedList. The over-60 filter is applied later in the print loop, not
            ' in SQL, so younger invoices still pass through INVAGE.
            sSql1 = "SELECT CUST_ID, INVOICE, SUM(TOTAL) AS TOTBAL FROM TRANS WHERE CUST_ID = " & SysFunc.PrepareStr(sCust_ID.ToString)
            sSql1 = sSql1.ToString & " AND TRANSDATE <= '" & SysFunc.RetDBDateFormatTime(dAgingDate.Date) & "' GROUP BY CUST_ID, INVOICE HAVING SUM(TOTAL) <> 0"
        Else
            sSql1 = "SELECT CUST_ID, INVOICE, SUM(TOTAL) AS TOTBAL FROM TRANS WHERE TRANSDATE <= '" & SysFunc.RetDBDateFormatTime(dAgingDate.Date) & "' GROUP BY CUST_ID, INVOICE HAVING SUM(TOTAL) <> 0"
        End If
        sSql1 = sSql1.ToString & " ORDER BY CUST_ID, INVOICE"
        ' Same retry loop as PrAgedList: it ends on a successful Fill or on Cancel.
        Dim retry As Boolean = True
        Dim dsEx11 As New DataSet
        'VDB5 does not appear to ever drop connection to TRANS after first failure to SelSrchCommand
        While retry
            Try
                Using SelSrchCommand As New VistaDB.Provider.VistaDBCommand(sSql1.ToString, SysVar.TConn)
                    Using sda As New VistaDB.Provider.VistaDBDataAdapter()
                        sda.SelectCommand = SelSrchCommand
                        dsEx11 = New DataSet
                        sda.Fill(dsEx11, "TRANS")
                        retry = False
                    End Using
                End Using
            Catch sqlexc As Exception
                If MsgBox(sqlexc.Message, MsgBoxStyle.Critical Or MsgBoxStyle.RetryCancel, "A/R Transactions Database Connection - SQL Error") = MsgBoxResult.Cancel Then
                    retry = False
                    dsEx11 = New DataSet
                    dsEx11.Tables.Add("TRANS")
                End If
            End Try
        End While
        Dim dtTrxRow As DataRow
        Dim i As Long = 0
        ' The void and bad-debt filtering, the penny tolerances and the INVAGE rows written here
        ' match PrAgedList.
        For i = 0 To dsEx11.Tables("TRANS").Rows.Count - 1
            sCustID = dsEx11.Tables("TRANS").Rows(i).Item("CUST_ID").ToString.Trim
            If sCustID.ToString.Trim.Length > 0 Then
                lInvoice = CLng(dsEx11.Tables("TRANS").Rows(i).Item("INVOICE"))
                If sCustID.ToString.Length < 20 Then
                    sCustID = SysFunc.FillInSpace(sCustID.ToString, 20)
                End If
                'init
                lGotInvoice = True
                dOutstBal = 0
                dTotalAmt = 0
                dInvDate = CDate(Now.Date)
                dOutstBal = CDbl(dsEx11.Tables("TRANS").Rows(i).Item("TOTBAL"))
                If SysVar.TInvoiceTable.Find("INVOICE:" & lInvoice, "INVOICE_INVOICE", False, False) Then
                    'ptr if chkbaddebt.checked = false then do not include any bad debt transactions that are marked as bad debt and deemed as bad debt 
                    'as of aging date or before
                    If ChkBadDebt.Checked = False AndAlso DBFOpen.GetBooleanData(SysVar.TInvoiceTable, "BadDebt") = True Then
                        If SysVar.TInvoiceTable.Get("AsOfBD").IsNull = False Then
                            If SysVar.TInvoiceTable.Get("AsOfBd").Value <= dAgingDate.Date Then
                                lGotInvoice = False
                            End If
                        End If
                    End If
                    If DBFOpen.GetBooleanData(SysVar.TInvoiceTable, "Void") = True Then
                        lGotInvoice = False
                    End If
                    If lGotInvoice = True Then
                        dTotalAmt = DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "Total")
                        If SysVar.TInvoiceTable.Get("InvDate").IsNull = False Then
                            dInvDate = CDate(SysVar.TInvoiceTable.Get("InvDate").Value)
                        End If
                    End If
                End If

                If lGotInvoice = True Then
                    If dOutstBal > 0 And dOutstBal < 0.1 Then  'Clear Pennies
                        dOutstBal = 0
                    End If
                    If dOutstBal < 0 And dOutstBal >= -0.2 Then  'Clear Pennies
                        dOutstBal = 0
                    End If
                    If dOutstBal <> 0 Then
                        sName = sCustID.ToString.Trim
                        If SysVar.TCustomerTable.Find("CUST_ID:" & SysFunc.PrepareStr(sCustID.ToString), "CUSTOMER_CUSTID", False, False) Then
                            sName = DBFOpen.GetStrData(SysVar.TCustomerTable, "Company").ToString.Trim.ToUpper
                        End If
                        'data grid
                        dtTrxRow = dsInv.Tables("INVAGE").NewRow
                        dtTrxRow("INVOICE") = lInvoice
                        dtTrxRow("INVDATE") = dInvDate
                        dtTrxRow("TOTAL") = dTotalAmt
                        dtTrxRow("OUTSTAND") = dOutstBal
                        dtTrxRow("CUSTCODE") = sCustID.ToString.Trim
                        dtTrxRow("CUSTNAME") = sName.ToString.Trim
                        dsInv.Tables("INVAGE").Rows.Add(dtTrxRow)
                    End If
                End If
            End If
        Next

        'DATA FEED IS NOT SORTED BY ACCOUNT NAME
        '    SO SEARCH ITERATIVELY BY INVOICE AND CUSTOMER CODE TO PRINT CORRECTLY
        Dim dtView As DataView = dsInv.Tables("INVAGE").DefaultView
        dtView.Sort = "CUSTNAME, CUSTCODE, INVDATE"
        sCustID = ""
        lPrintBlank = False
        For i = 0 To dtView.Count - 1
            ' Same control break as PrAgedList, but lPrintBlank is set only by a qualifying
            ' invoice. A customer whose invoices are all 60 days old or younger never triggers a
            ' totals row.
            If sCustID.ToString.Trim <> dtView.Item(i).Item("CUSTCODE").ToString.Trim And lPrintBlank = True Then

                'print customer account totals
                tableBody.Cells(r, 0).SpanCols = 2
                tableBody.Cells(r, 0).Text = sCustID.ToString.Trim & "  TOTALS:"
                tableBody.Cells(r, 2).Text = Format(dSubBalTotal(1), "$###,###,##0.00")
                tableBody.Cells(r, 3).Text = Format(dSubBalTotal(2), "$###,###,##0.00")
                tableBody.Cells(r, 4).Text = Format(dSubBalTotal(3), "$###,###,##0.00")
                tableBody.Rows(r).Style.Font = MyBoldFont
                r = r + 1

                'add customer account subtotals
                For j = 1 To 3
                    dGrandBalTotal(j) = dGrandBalTotal(j) + dSubBalTotal(j)
                Next j

                'add a blank row between customers 
                tableBody.Cells(r, 0).SpanCols = 5
                tableBody.Cells(r, 0).Text = " "
                tableBody.Rows(r).Style.BackColor = Color.FromArgb(225, 225, 225)
                r = r + 1

                'print totals then reinit sub totals and flag
                For j = 1 To 3
                    dSubBalTotal(j) = 0
                Next j
                lPrintBlank = False
            End If

            sCustID = dtView.Item(i).Item("CUSTCODE").ToString.Trim
            lInvoice = CLng(dtView.Item(i).Item("INVOICE"))
            If sCustID.ToString.Length < 20 Then
                sCustID = SysFunc.FillInSpace(sCustID.ToString, 20)
            End If

            dOutstBal = 0
            dTotalAmt = 0
            dOutstBal = CDbl(dtView.Item(i).Item("OUTSTAND"))
            dTotalAmt = CDbl(dtView.Item(i).Item("TOTAL"))
            If dOutstBal <> 0 Then
                ' The test below is strictly earlier than the aging date minus 60 days. An invoice
                ' exactly 60 days old is left out here, and PrAgedList shows it under 45 - 60.
                dInvDate = CDate(dtView.Item(i).Item("INVDATE"))
                'AGING DAYS
                If dInvDate.Date() < (DateAdd(DateInterval.Day, -60, dAgingDate.Date)) Then   'aging by days
                    'sub totals
                    If lPrintBlank = False Then
                        lPrintBlank = True
                        lblMsg.Text = "Processing Customer: " & sCustID.ToString.Trim
                        lblMsg.Refresh()
                        AccountName = ""
                        If SysVar.TCustomerTable.Find("CUST_ID:" & SysFunc.PrepareStr(sCustID.ToString), "CUSTOMER_CUSTID", False, False) Then
                            'customer name
                            tableBody.Cells(r, 0).SpanCols = 5
                            AccountName = DBFOpen.GetStrData(SysVar.TCustomerTable, "Company").ToString.Trim & "  " & sCustID.ToString.Trim
                            tableBody.Cells(r, 0).Text = AccountName.ToString
                            tableBody.Rows(r).Style.Font = MyBoldFont
                            tableBody.Rows(r).Style.BackColor = Color.FromArgb(225, 225, 225)
                            r = r + 1
                            'customer contact, phone, fax, cell_#
                            tableBody.Cells(r, 0).SpanCols = 5
                            AccountName = ""
                            If DBFOpen.GetStrData(SysVar.TCustomerTable, "Contact").ToString.Trim.Length > 0 Then
                                AccountName = DBFOpen.GetStrData(SysVar.TCustomerTable, "Contact").ToString.Trim
                            End If
                            AccountName = AccountName.ToString & "   TELEPHONE: " & SysFunc.ReturnPhoneFormat(DBFOpen.GetStrData(SysVar.TCustomerTable, "Phone").ToString) & "   FAX: " & SysFunc.ReturnPhoneFormat(DBFOpen.GetStrData(SysVar.TCustomerTable, "Fax").ToString) & "   Cell: " & SysFunc.ReturnPhoneFormat(DBFOpen.GetStrData(SysVar.TCustomerTable, "CellNo").ToString)
                            tableBody.Cells(r, 0).Text = AccountName.ToString.Trim
                            tableBody.Rows(r).Style.Font = MyBoldFont
                            tableBody.Rows(r).Style.BackColor = Color.FromArgb(225, 225, 225)
                            r = r + 1
                        End If
                    End If
                    tableBody.Cells(r, 0).Text = Format(dInvDate, "MMM dd, yyyy")
                    tableBody.Cells(r, 1).Text = Format(lInvoice, "######0")
                    tableBody.Cells(r, 2).Text = Format(dTotalAmt, "$###,###,##0.00")
                    ' Both cells are set to 0.00 and then overwritten below, so each printed row
                    ' shows the balance in both the > 60 and the outstanding column.
                    tableBody.Cells(r, 3).Text = "0.00"
                    tableBody.Cells(r, 4).Text = "0.00"
                    'add to customer sub total
                    dSubBalTotal(1) = dSubBalTotal(1) + dTotalAmt
                    tableBody.Cells(r, 3).Text = Format(dOutstBal, "$###,###,##0.00")
                    dSubBalTotal(2) = dSubBalTotal(2) + dOutstBal
                    'Total
                    tableBody.Cells(r, 4).Text = Format(dOutstBal, "$###,###,##0.00")
                    dSubBalTotal(3) = dSubBalTotal(3) + dOutstBal
                    tableBody.Rows(r).Style.Font = MyUnBoldFont
                    r = r + 1
                End If
            End If
        Next

        'print last customer account
        If lPrintBlank = True Then

            'add customer account total
            'print customer account totals
            tableBody.Cells(r, 0).SpanCols = 2
            ' Flushes the last customer that had a qualifying invoice. With no qualifying invoices
            ' at all, only the spacer and zero grand totals follow.
            tableBody.Cells(r, 0).Text = sCustID.ToString.Trim & "  TOTALS:"
            tableBody.Cells(r, 2).Text = Format(dSubBalTotal(1), "$###,###,##0.00")
            tableBody.Cells(r, 3).Text = Format(dSubBalTotal(2), "$###,###,##0.00")
            tableBody.Cells(r, 4).Text = Format(dSubBalTotal(3), "$###,###,##0.00")
            tableBody.Rows(r).Style.Font = MyBoldFont
            r = r + 1

            'add customer account subtotals
            For j = 1 To 3
                dGrandBalTotal(j) = dGrandBalTotal(j) + dSubBalTotal(j)
            Next j

            'add a blank row between customers 
            tableBody.Cells(r, 0).SpanCols = 5
            tableBody.Cells(r, 0).Text = " "
            tableBody.Rows(r).Style.BackColor = Color.FromArgb(225, 225, 225)
            r = r + 1
            lPrintBlank = False
        End If
        ' Adds a spacer spanning all five columns, then the three grand totals in the same columns
        ' as the customer totals.
        tableBody.Cells(r, 0).SpanCols = 5
        tableBody.Cells(r, 0).Text = " "
        r = r + 1
        tableBody.Cells(r, 0).SpanCols = 2
        tableBody.Cells(r, 0).Text = " GRAND TOTALS:"
        tableBody.Cells(r, 2).Text = Format(dGrandBalTotal(1), "$###,###,##0.00")
        tableBody.Cells(r, 3).Text = Format(dGrandBalTotal(2), "$###,###,##0.00")
        tableBody.Cells(r, 4).Text = Format(dGrandBalTotal(3), "$###,###,##0.00")
        r = r + 1

        '----------------------------------FOOTER-----------------------------------
        ' Add the tableBody to the document body !!!!!!!
        tableBody.CellStyle.FontSize = 9
        tableBody.CellStyle.Padding.All = "1mm"
        tableBody.Style.Borders.All = New C1.C1Preview.LineDef("1pt", System.Drawing.Color.Black)
        tableBody.Style.GridLines.All = New C1.C1Preview.LineDef("1pt", System.Drawing.Color.Black)
        tableBody.Style.GridLines.Horz = New C1.C1Preview.LineDef("1pt", System.Drawing.Color.Black)
        tableBody.Style.GridLines.Vert = New C1.C1Preview.LineDef("1pt", System.Drawing.Color.Black)
        Pdoc.Body.Children.Add(tableBody)
        tableBody = Nothing
        _table = Nothing
        '-----------------------------
        'default variables
        r = 0
        AccountName = Nothing
        sCust_ID = Nothing
        sName = Nothing
        'arrays
        dSubBalTotal = Nothing
        dGrandBalTotal = Nothing
        'doubles
        dOutstBal = 0
        dTotalAmt = 0
        'dates
        dAgingDate = Nothing
        dInvDate = Nothing
        'long 
        lInvoice = 0
        j = 0 'just counters
        i = 0
        'bools
        lPrintBlank = False
        lGotInvoice = False
        'fonts
        MyUnBoldFont = Nothing
        MyBoldFont = Nothing
        'datasets
        dsEx11 = Nothing
        dtView = Nothing
        dtTrxRow = Nothing
        'strings
        sCustID = Nothing
        sSql1 = Nothing
        retry = False
        lblMsg.Visible = False
    End Sub
    ''' <summary>
    ''' Requires an aging date, then rebuilds INVAGE from scratch so rows from an earlier run cannot
    ''' leak in. ChkSummary takes priority over ChkOver45, and the detailed list is the default. The
    ''' buttons stay disabled while the report is built and previewed.
    ''' </summary>
    Private Sub btnPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPreview.Click
        If Me.C1DToDate.ValueIsDbNull Then
            MsgBox("Error in Aging TO Invoice Date!", MsgBoxStyle.OkOnly, "Aging TO Invoice Date Validation")
            Exit Sub
        End If
        Cursor.Current = Cursors.WaitCursor
        dsInv.Clear()
        ' Reset removes the tables themselves, and CreateToTTable then assigns a new DataSet with
        ' a fresh INVAGE to dsInv.
        dsInv.Reset()
        CreateToTTable()
        Me.btnPreview.Enabled = False
        Me.btnExit.Enabled = False
        Me.btnPrint.Enabled = False
        Me.btnEMail.Enabled = False
        If Me.ChkSummary.Checked = True Then
            PrintSubTotals()
        Else
            If Me.ChkOver45.Checked = True Then
                PrAged45()
            Else
                PrAgedList()
            End If
        End If

        Pdoc.Generate()
        Dim previewForm As New PreviewNew(Pdoc, "A/R Aging List", False)
        previewForm.ShowDialog(Me)
        'dispose of custom Preview form after closing
        previewForm.Dispose()
        ' Clears the document after the preview closes, so the next builder starts with an empty
        ' body, since builders only ever add to Pdoc.Body.
        Pdoc.Clear()
        GC.Collect() 'force garbage collection to recover memory to the OS
        Me.btnPreview.Enabled = True
        Me.btnExit.Enabled = True
        Me.btnPrint.Enabled = True
        ' E-mail is re-enabled only when a customer code is entered, because btnEMail_Click takes
        ' the recipient addresses from that customer.
        If Me.txtCust_Code.Text.ToString.Trim.Length > 0 Then
            Me.btnEMail.Enabled = True
        End If
        Cursor.Current = Cursors.Default
    End Sub
    ''' <summary>
    ''' Follows the same validation, rebuild and builder choice as btnPreview. The difference is the
    ''' preview form, which is created with True as its third argument and opened with Show instead
    ''' of ShowDialog.
    ''' </summary>
    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        If Me.C1DToDate.ValueIsDbNull Then
            MsgBox("Error in Aging TO Invoice Date!", MsgBoxStyle.OkOnly, "Aging TO Invoice Date Validation")
            Exit Sub
        End If
        Cursor.Current = Cursors.WaitCursor
        Me.btnPreview.Enabled = False
        Me.btnExit.Enabled = False
        Me.btnPrint.Enabled = False
        Me.btnEMail.Enabled = False

        Cursor.Current = Cursors.WaitCursor
        dsInv.Clear()
        dsInv.Reset()
        CreateToTTable()
        If Me.ChkSummary.Checked = True Then
            PrintSubTotals()
        Else
            If Me.ChkOver45.Checked = True Then
                PrAged45()
            Else
                PrAgedList()
            End If
        End If

        Pdoc.Generate()
        Dim previewForm As New PreviewNew(Pdoc, "A/R Aging List", True)
        previewForm.Show(Me)
        'dispose of custom Preview form after closing
        previewForm.Dispose()
        Pdoc.Clear()
        GC.Collect() 'force garbage collection to recover memory to the OS

        Me.Focus()
        Cursor.Current = Cursors.Default
        Me.btnPreview.Enabled = True
        Me.btnExit.Enabled = True
        Me.btnPrint.Enabled = True
        If Me.txtCust_Code.Text.ToString.Trim.Length > 0 Then
            Me.btnEMail.Enabled = True
        End If
    End Sub
    ''' <summary>
    ''' Builds the summary layout: one row per customer with its balance split into four age columns
    ''' and a balance column, then grand totals. Unlike the other builders, it disables the buttons
    ''' and sets the wait cursor itself. It restores the cursor on exit but leaves re-enabling the
    ''' buttons to its caller. The query, filtering and INVAGE rows are the same as in PrAgedList.
    ''' </summary>
    Private Sub PrintSubTotals()
        Cursor.Current = Cursors.WaitCursor
        btnPreview.Enabled = False
        btnExit.Enabled = False
        btnPrint.Enabled = False

        Dim r As Integer = 0 'row index
        Dim AccountName, sCust_ID, sName As String
        ' In this method, slots 1 to 4 hold the four age buckets and slot 5 the balance, each
        ' printed in the grid column of the same number.
        Dim dSubBalTotal(6) As Double
        Dim dGrandBalTotal(6) As Double
        Dim dOutstBal As Double = 0
        Dim dTotalAmt As Double = 0
        Dim dInvDate As Date
        Dim lInvoice As Long = 0
        Dim j As Long = 0 'just counters
        Dim lPrintBlank As Boolean = False
        Dim lGotInvoice As Boolean = True

        sCust_ID = Me.txtCust_Code.Text.ToString.Trim
        If sCust_ID.ToString.Length > 0 Then
            If sCust_ID.ToString.Length < 20 Then
                sCust_ID = SysFunc.FillInSpace(sCust_ID.ToString, 20)
            End If
        End If

        Dim _table As C1.C1Preview.RenderTable = New C1.C1Preview.RenderTable(Pdoc)
        Dim tableBody As C1.C1Preview.RenderTable = New C1.C1Preview.RenderTable(Pdoc)
        Pdoc.PageLayout.PageSettings.BottomMargin = ".3in"
        Pdoc.PageLayout.PageSettings.TopMargin = ".3in"
        Pdoc.PageLayout.PageSettings.RightMargin = ".3in"
        Pdoc.PageLayout.PageSettings.LeftMargin = ".3in"
        Pdoc.Style.FontName = "Times New Roman"
        SysVar.TSysValueTable.First()

        '-----------------HEADER------------------------
        Pdoc.PageLayout.PageHeader = _table
        'easier than setting column widths
        _table.Cols(0).SizingMode = C1.C1Preview.TableSizingModeEnum.Auto
        _table.Cols(1).SizingMode = C1.C1Preview.TableSizingModeEnum.Auto
        _table.Cols(2).SizingMode = C1.C1Preview.TableSizingModeEnum.Auto
        'spacing between header and grid
        _table.Style.Spacing.Bottom = "2mm"

        'set alignment for columns
        _table.Cols(0).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Left
        _table.Cols(1).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Center
        _table.Cols(2).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Right

        'insert the company name at line1
        _table.Cells(0, 0).SpanCols = 3
        _table.Cells(0, 0).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Center
        _table.Cells(0, 0).Text = DBFOpen.GetStrData(SysVar.TSysValueTable, "Company").ToString.Trim
        _table.Cells(0, 0).Style.FontSize = 12
        _table.Cells(0, 0).Style.FontBold = True
        _table.Cells(0, 0).Style.FontUnderline = True

        'line2
        _table.Cells(1, 0).Text = "Date: " & Format(Now.Date, "MMM dd, yyyy")
        _table.Cells(1, 0).Style.FontSize = 10
        _table.Cells(1, 0).Style.FontBold = True

        _table.Cells(1, 1).Text = "A/R AGING LIST"
        _table.Cells(1, 1).Style.FontSize = 10
        _table.Cells(1, 1).Style.FontBold = True

        _table.Cells(1, 2).Text = "Page: [PageNo] of  [PageCount]"
        _table.Cells(1, 2).Style.FontSize = 10
        _table.Cells(1, 2).Style.FontBold = True

        'line3
        _table.Cells(2, 0).SpanCols = 3
        _table.Cells(2, 0).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Center
        _table.Cells(2, 0).Text = "Aging To Invoice Date: " & Format(CDate(Me.C1DToDate.Value), "MMMM dd, yyyy")
        _table.Cells(2, 0).Style.FontSize = 10
        _table.Cells(2, 0).Style.FontBold = True

        'set up columns group rows by customer code and add statements
        r = 0
        ' Row 0 repeats at the top of every page the summary spans.
        tableBody.RowGroups(0, 1).PageHeader = True
        tableBody.Cells(r, 0).Text = "CUSTOMER NAME"
        tableBody.Cells(r, 1).Text = "CURRENT"
        tableBody.Cells(r, 2).Text = "30 - 45 DAYS"
        tableBody.Cells(r, 3).Text = "45 - 60 DAYS"
        tableBody.Cells(r, 4).Text = "> 60 DAYS"
        tableBody.Cells(r, 5).Text = "BALANCE"
        ' Six columns, with the first one wide enough for company, contact and phone. The SpanCols
        ' = 6 on spacer rows matches this count.
        tableBody.Cols(0).Width = 3.6
        tableBody.Cols(1).Width = 0.8
        tableBody.Cols(2).Width = 0.9
        tableBody.Cols(3).Width = 0.8
        tableBody.Cols(4).Width = 0.8
        tableBody.Cols(5).Width = 0.9
        tableBody.Cols(1).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Right
        tableBody.Cols(2).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Right
        tableBody.Cols(3).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Right
        tableBody.Cols(4).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Right
        tableBody.Cols(5).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Right

        ' The captions are written again cell by cell so each carries its own 8-point bold font.
        tableBody.Cells(0, 0).Text = "CUSTOMER NAME"
        tableBody.Cells(0, 0).Style.Font = New Font("TIMES NEW ROMAN", 8, FontStyle.Bold)
        tableBody.Cells(0, 1).Text = "CURRENT"
        tableBody.Cells(0, 1).Style.Font = New Font("TIMES NEW ROMAN", 8, FontStyle.Bold)
        tableBody.Cells(0, 2).Text = "30 - 45 DAYS"
        tableBody.Cells(0, 2).Style.Font = New Font("TIMES NEW ROMAN", 8, FontStyle.Bold)
        tableBody.Cells(0, 3).Text = "45 - 60 DAYS"
        tableBody.Cells(0, 3).Style.Font = New Font("TIMES NEW ROMAN", 8, FontStyle.Bold)
        tableBody.Cells(0, 4).Text = "> 60 DAYS"
        tableBody.Cells(0, 4).Style.Font = New Font("TIMES NEW ROMAN", 8, FontStyle.Bold)
        tableBody.Cells(0, 5).Text = "BALANCE"
        tableBody.Cells(0, 5).Style.Font = New Font("TIMES NEW ROMAN", 8, FontStyle.Bold)

        tableBody.Rows(0).Style.Font = New Font("TIMES NEW ROMAN", 8, FontStyle.Bold)
        tableBody.Rows(0).Style.TextAlignVert = C1.C1Preview.AlignVertEnum.Center
        tableBody.Rows(0).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Center
        tableBody.Rows(0).Style.BackColor = Color.FromArgb(225, 225, 225)

        'set table row to 1
        r = 1
        sName = ""
        Dim MyUnBoldFont As Font = New Font("TIMES NEW ROMAN", 9, FontStyle.Regular)
        Dim MyBoldFont As Font = New Font("TIMES NEW ROMAN", 10, FontStyle.Bold)
        'init balance totals
        For j = 1 To 6
            dGrandBalTotal(j) = 0
        Next j
        '
        lblMsg.Visible = True
        lblMsg.Text = "Processing Aging List..."
        lblMsg.Refresh()
        Dim dAgingDate As Date = CDate(Me.C1DToDate.Value)
        dOutstBal = 0
        Dim sSql1, sCV As String
        sSql1 = ""
        sCV = ""
        If sCust_ID.ToString.Trim.Length > 0 Then
            ' Same netting query as the other builders, filtered to one customer when a code was
            ' entered.
            sSql1 = "SELECT CUST_ID, INVOICE, SUM(TOTAL) AS TOTBAL FROM TRANS WHERE CUST_ID = " & SysFunc.PrepareStr(sCust_ID.ToString)
            sSql1 = sSql1.ToString & " AND TRANSDATE <= '" & SysFunc.RetDBDateFormatTime(dAgingDate.Date) & "' GROUP BY CUST_ID, INVOICE HAVING SUM(TOTAL) <> 0"
        Else
            sSql1 = "SELECT CUST_ID, INVOICE, SUM(TOTAL) AS TOTBAL FROM TRANS WHERE TRANSDATE <= '" & SysFunc.RetDBDateFormatTime(dAgingDate.Date) & "' GROUP BY CUST_ID, INVOICE HAVING SUM(TOTAL) <> 0"
        End If
        sSql1 = sSql1.ToString & " ORDER BY CUST_ID, INVOICE"
        ' Same retry loop as PrAgedList: it ends on a successful Fill or on Cancel.
        Dim retry As Boolean = True
        Dim dsEx11 As New DataSet
        'VDB5 does not appear to ever drop connection to TRANS after first failure to SelSrchCommand
        While retry
            Try
                Using SelSrchCommand As New VistaDB.Provider.VistaDBCommand(sSql1.ToString, SysVar.TConn)
                    Using sda As New VistaDB.Provider.VistaDBDataAdapter()
                        sda.SelectCommand = SelSrchCommand
                        dsEx11 = New DataSet
                        sda.Fill(dsEx11, "TRANS")
                        retry = False
                    End Using
                End Using
            Catch sqlexc As Exception
                If MsgBox(sqlexc.Message, MsgBoxStyle.Critical Or MsgBoxStyle.RetryCancel, "A/R Transactions Database Connection - SQL Error") = MsgBoxResult.Cancel Then
                    retry = False
                    dsEx11 = New DataSet
                    dsEx11.Tables.Add("TRANS")
                End If
            End Try
        End While
        Dim dtTrxRow As DataRow
        Dim i As Long = 0
        For i = 0 To dsEx11.Tables("TRANS").Rows.Count - 1
            sCV = dsEx11.Tables("TRANS").Rows(i).Item("CUST_ID").ToString.Trim
            If sCV.ToString.Trim.Length > 0 Then
                lInvoice = CLng(dsEx11.Tables("TRANS").Rows(i).Item("INVOICE"))
                If sCV.ToString.Length < 20 Then
                    sCV = SysFunc.FillInSpace(sCV.ToString, 20)
                End If
                'init
                lGotInvoice = True
                dOutstBal = 0
                dTotalAmt = 0
                dInvDate = CDate(Now.Date)
                dOutstBal = CDbl(dsEx11.Tables("TRANS").Rows(i).Item("TOTBAL"))
                If SysVar.TInvoiceTable.Find("INVOICE:" & lInvoice, "INVOICE_INVOICE", False, False) Then
                    'ptr if chkbaddebt.checked = false then do not include any bad debt transactions that are marked as bad debt and deemed as bad debt 
                    'as of aging date or before
                    If ChkBadDebt.Checked = False AndAlso DBFOpen.GetBooleanData(SysVar.TInvoiceTable, "BadDebt") = True Then
                        If SysVar.TInvoiceTable.Get("AsOfBD").IsNull = False Then
                            If SysVar.TInvoiceTable.Get("AsOfBd").Value <= dAgingDate.Date Then
                                lGotInvoice = False
                            End If
                        End If
                    End If
                    If DBFOpen.GetBooleanData(SysVar.TInvoiceTable, "Void") = True Then
                        lGotInvoice = False
                    End If
                    If lGotInvoice = True Then
                        dTotalAmt = DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "Total")
                        If SysVar.TInvoiceTable.Get("InvDate").IsNull = False Then
                            dInvDate = CDate(SysVar.TInvoiceTable.Get("InvDate").Value)
                        End If
                    End If
                End If
                If lGotInvoice = True Then
                    If dOutstBal > 0 And dOutstBal < 0.1 Then  'clear pennies
                        dOutstBal = 0
                    End If
                    If dOutstBal < 0 And dOutstBal >= -0.2 Then  'clear pennies
                        dOutstBal = 0
                    End If
                    If dOutstBal <> 0 Then    'modify to show only outstanding invoices 
                        sName = sCV.ToString.Trim
                        If SysVar.TCustomerTable.Find("CUST_ID:" & SysFunc.PrepareStr(sCV.ToString), "CUSTOMER_CUSTID", False, False) Then
                            sName = DBFOpen.GetStrData(SysVar.TCustomerTable, "Company").ToString.Trim.ToUpper
                        End If
                        'data grid
                        dtTrxRow = dsInv.Tables("INVAGE").NewRow
                        dtTrxRow("INVOICE") = lInvoice
                        dtTrxRow("INVDATE") = dInvDate
                        dtTrxRow("TOTAL") = dTotalAmt
                        dtTrxRow("OUTSTAND") = dOutstBal
                        dtTrxRow("CUSTCODE") = sCV.ToString.Trim
                        dtTrxRow("CUSTNAME") = sName.ToString.Trim
                        dsInv.Tables("INVAGE").Rows.Add(dtTrxRow)
                    End If
                End If
            End If
        Next

        'DATA FEED IS NOT SORTED BY ACCOUNT NAME
        '    SO SEARCH ITERATIVELY BY INVOICE AND CUSTOMER CODE TO PRINT CORRECTLY
        Dim dtView As DataView = dsInv.Tables("INVAGE").DefaultView
        dtView.Sort = "CUSTNAME, CUSTCODE, INVDATE"
        sCV = ""
        lPrintBlank = False
        For i = 0 To dtView.Count - 1
            ' A customer's row is written only when the next customer's code appears, using the
            ' totals gathered under the previous code held in sCV. The name cell is filled only
            ' when the customer exists, as company, contact in parentheses and formatted phone.
            ' Otherwise the row shows the figures with an empty name.
            If sCV.ToString.Trim <> dtView.Item(i).Item("CUSTCODE").ToString.Trim And lPrintBlank = True Then

                'print customer account totals
                AccountName = ""
                If SysVar.TCustomerTable.Find("CUST_ID:" & SysFunc.PrepareStr(sCV.ToString), "CUSTOMER_CUSTID", False, False) Then
                    AccountName = DBFOpen.GetStrData(SysVar.TCustomerTable, "Company").ToString.Trim & "  (" & DBFOpen.GetStrData(SysVar.TCustomerTable, "Contact").ToString.Trim & ")"
                    tableBody.Cells(r, 0).Text = AccountName.ToString & "  " & SysFunc.ReturnPhoneFormat(DBFOpen.GetStrData(SysVar.TCustomerTable, "Phone").ToString)
                End If
                tableBody.Cells(r, 1).Text = Format(dSubBalTotal(1), "$###,###,##0.00")
                tableBody.Cells(r, 2).Text = Format(dSubBalTotal(2), "$###,###,##0.00")
                tableBody.Cells(r, 3).Text = Format(dSubBalTotal(3), "$###,###,##0.00")
                tableBody.Cells(r, 4).Text = Format(dSubBalTotal(4), "$###,###,##0.00")
                tableBody.Cells(r, 5).Text = Format(dSubBalTotal(5), "$###,###,##0.00")
                tableBody.Rows(r).Style.Font = MyUnBoldFont
                r = r + 1

                'add customer account subtotals
                For j = 1 To 6
                    dGrandBalTotal(j) = dGrandBalTotal(j) + dSubBalTotal(j)
                Next j

                'reinit sub totals and flag
                For j = 1 To 6
                    dSubBalTotal(j) = 0
                Next j
                lPrintBlank = False
            End If

            sCV = dtView.Item(i).Item("CUSTCODE").ToString.Trim
            lInvoice = CLng(dtView.Item(i).Item("INVOICE"))
            If sCV.ToString.Length < 20 Then
                sCV = SysFunc.FillInSpace(sCV.ToString, 20)
            End If
            dOutstBal = 0
            dTotalAmt = 0
            dOutstBal = CDbl(dtView.Item(i).Item("OUTSTAND"))
            dTotalAmt = CDbl(dtView.Item(i).Item("TOTAL"))
            ' Each invoice only adds to the customer's totals, and no per-invoice row is printed
            ' in this layout.
            If dOutstBal <> 0 Then
                If lPrintBlank = False Then
                    lblMsg.Text = "Processing Customer: " & sCV.ToString.Trim
                    lblMsg.Refresh()  'seems to need a refresh to always update
                End If
                ' Set on every nonzero invoice, so the next change of code flushes this customer.
                lPrintBlank = True
                dInvDate = CDate(dtView.Item(i).Item("INVDATE"))

                'aging days
                Dim mydate As Date = dInvDate.Date()
                ' The edges are the same inclusive ones as in PrAgedList. For example, an invoice
                ' 45 days before the aging date fails the 30-day test and passes the 45-day one,
                ' so it adds to slot 2 (30 - 45 DAYS).
                If (mydate >= DateAdd(DateInterval.Day, -30, dAgingDate.Date)) Then
                    dSubBalTotal(1) = dSubBalTotal(1) + dOutstBal
                Else
                    If (mydate >= DateAdd(DateInterval.Day, -45, dAgingDate.Date)) Then
                        dSubBalTotal(2) = dSubBalTotal(2) + dOutstBal
                    Else
                        If (mydate >= DateAdd(DateInterval.Day, -60, dAgingDate.Date)) Then
                            dSubBalTotal(3) = dSubBalTotal(3) + dOutstBal
                        Else
                            dSubBalTotal(4) = dSubBalTotal(4) + dOutstBal
                        End If
                    End If
                End If
                'outstanding balance
                dSubBalTotal(5) = dSubBalTotal(5) + dOutstBal
            End If
        Next

        'print last customer account
        If lPrintBlank = True Then
            'add customer account total
            'print customer account totals
            AccountName = ""
            ' Flushes the final customer, which no change of code follows, then adds a shaded
            ' spacer before the grand totals.
            If SysVar.TCustomerTable.Find("CUST_ID:" & SysFunc.PrepareStr(sCV.ToString), "CUSTOMER_CUSTID", False, False) Then
                AccountName = DBFOpen.GetStrData(SysVar.TCustomerTable, "Company").ToString.Trim & "  (" & DBFOpen.GetStrData(SysVar.TCustomerTable, "Contact").ToString.Trim & ")"
                tableBody.Cells(r, 0).Text = AccountName.ToString & "  " & SysFunc.ReturnPhoneFormat(DBFOpen.GetStrData(SysVar.TCustomerTable, "Phone").ToString)
            End If
            tableBody.Cells(r, 1).Text = Format(dSubBalTotal(1), "$###,###,##0.00")
            tableBody.Cells(r, 2).Text = Format(dSubBalTotal(2), "$###,###,##0.00")
            tableBody.Cells(r, 3).Text = Format(dSubBalTotal(3), "$###,###,##0.00")
            tableBody.Cells(r, 4).Text = Format(dSubBalTotal(4), "$###,###,##0.00")
            tableBody.Cells(r, 5).Text = Format(dSubBalTotal(5), "$###,###,##0.00")
            tableBody.Rows(r).Style.Font = MyBoldFont
            r = r + 1

            'add customer account subtotals
            For j = 1 To 6
                dGrandBalTotal(j) = dGrandBalTotal(j) + dSubBalTotal(j)
            Next j

            'add a blank row between customers 
            tableBody.Cells(r, 0).SpanCols = 6
            tableBody.Cells(r, 0).Text = " "
            tableBody.Rows(r).Style.BackColor = Color.FromArgb(225, 225, 225)
            r = r + 1
            lPrintBlank = False
        End If
        ' Adds a spacer across all six columns, then the grand totals row with its label in the
        ' name column.
        tableBody.Cells(r, 0).SpanCols = 6
        tableBody.Cells(r, 0).Text = " "
        r = r + 1
        tableBody.Cells(r, 0).Text = " GRAND TOTALS:"
        tableBody.Cells(r, 1).Text = Format(dGrandBalTotal(1), "$###,###,##0.00")
        tableBody.Cells(r, 2).Text = Format(dGrandBalTotal(2), "$###,###,##0.00")
        tableBody.Cells(r, 3).Text = Format(dGrandBalTotal(3), "$###,###,##0.00")
        tableBody.Cells(r, 4).Text = Format(dGrandBalTotal(4), "$###,###,##0.00")
        tableBody.Cells(r, 5).Text = Format(dGrandBalTotal(5), "$###,###,##0.00")
        r = r + 1

        '----------------------------------FOOTER-----------------------------------
        ' Add the tableBody to the document body !!!!!!!
        tableBody.CellStyle.FontSize = 6
        tableBody.CellStyle.Padding.All = "1mm"
        tableBody.Style.Borders.All = New C1.C1Preview.LineDef("1pt", System.Drawing.Color.Black)
        tableBody.Style.GridLines.All = New C1.C1Preview.LineDef("1pt", System.Drawing.Color.Black)
        tableBody.Style.GridLines.Horz = New C1.C1Preview.LineDef("1pt", System.Drawing.Color.Black)
        tableBody.Style.GridLines.Vert = New C1.C1Preview.LineDef("1pt", System.Drawing.Color.Black)

        ' Adds the finished summary grid to the document body. The caller then generates it,
        ' exports it or previews it.
        Pdoc.Body.Children.Add(tableBody)
        tableBody = Nothing
        _table = Nothing
        lblMsg.Visible = False
        '-----------------------------
        'default variables
        r = 0
        AccountName = Nothing
        sCust_ID = Nothing
        sName = Nothing
        'arrays
        dSubBalTotal = Nothing
        dGrandBalTotal = Nothing
        'doubles
        dOutstBal = 0
        dTotalAmt = 0
        'dates
        dAgingDate = Nothing
        dInvDate = Nothing
        'long 
        lInvoice = 0
        j = 0 'just counters
        i = 0
        'bools
        lPrintBlank = False
        lGotInvoice = False
        'fonts
        MyUnBoldFont = Nothing
        MyBoldFont = Nothing
        'datasets
        dsEx11 = Nothing
        dtView = Nothing
        dtTrxRow = Nothing
        'strings
        sCV = Nothing
        sSql1 = Nothing
        retry = False
        ' Restores the cursor here, while the buttons disabled at the start stay disabled until
        ' the caller re-enables them.
        Cursor.Current = Cursors.Default
    End Sub
    ''' <summary>
    ''' Checking the summary clears the over-60 option. Unchecking it changes nothing, so both may
    ''' end up unchecked, which selects the detailed list.
    ''' </summary>
    Private Sub ChkSummary_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChkSummary.CheckedChanged
        If Me.ChkSummary.Checked Then
            Me.ChkOver45.Checked = False
        End If
    End Sub
    ''' <summary>
    ''' Checking the over-60 option clears the summary. Together with the handler above, this keeps
    ''' the two options from being checked at the same time through these boxes.
    ''' </summary>
    Private Sub ChkOver45_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChkOver45.CheckedChanged
        If Me.ChkOver45.Checked Then
            Me.ChkSummary.Checked = False
        End If
    End Sub
    ''' <summary>
    ''' Asks for confirmation, rebuilds INVAGE and runs the same builder choice as preview. It then
    ''' exports the document to AGING.PDF in the user data folder and clears Pdoc. Finally it opens
    ''' the e-mail dialog with the customer's addresses and that file name, keeping the buttons
    ''' disabled until the dialog closes.
    ''' </summary>
    Private Sub btnEMail_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnEMail.Click
        If MsgBox("E-Mail Aging List in PDF format?", MsgBoxStyle.YesNo, "E-Mail A/R Aging List") = MsgBoxResult.Yes Then
        Else
            Exit Sub
        End If
        btnPreview.Enabled = False
        btnExit.Enabled = False
        btnPrint.Enabled = False
        btnEMail.Enabled = False
        Cursor.Current = Cursors.WaitCursor

        Dim MyForm As New frmStatus
        MyForm.Show("Creating PDF File.... Please wait.....")

        dsInv.Clear()
        dsInv.Reset()
        CreateToTTable()
        If Me.ChkSummary.Checked = True Then
            PrintSubTotals()
        Else
            If Me.ChkOver45.Checked = True Then
                PrAged45()
            Else
                PrAgedList()
            End If
        End If
        Cursor.Current = Cursors.WaitCursor
        ' Create the PDF with C1PrintDocument's Export method.
        Pdoc.Export(SysFunc.ReturnUserDataPath.ToString & "AGING.PDF", True)
        Pdoc.Clear()
        Cursor.Current = Cursors.WaitCursor
        MyForm.Dispose()

        Dim CustID As String = ""
        Dim cEMAIL1, cEMAIL2, cEMAIL3 As String
        cEMAIL1 = ""
        cEMAIL2 = ""
        cEMAIL3 = ""

        CustID = txtCust_Code.Text.ToString.Trim
        ' The code is widened to the 20-character key width before the customer Find. When no
        ' customer matches, all three addresses stay empty strings and are passed to the dialog
        ' that way.
        CustID = SysFunc.FillInSpace(CustID.ToString, 20)

        If SysVar.TCustomerTable.Find("CUST_ID:" & SysFunc.PrepareStr(CustID.ToString), "CUSTOMER_CUSTID", False, False) Then
            ' The addresses are trimmed and lower-cased before they are handed to the e-mail
            ' dialog.
            cEMAIL1 = DBFOpen.GetStrData(SysVar.TCustomerTable, "EMail").ToString.Trim.ToLower
            cEMAIL2 = DBFOpen.GetStrData(SysVar.TCustomerTable, "EMail2").ToString.Trim.ToLower
            cEMAIL3 = DBFOpen.GetStrData(SysVar.TCustomerTable, "EMail3").ToString.Trim.ToLower
        End If

        Dim sBody As String = "A/R Aging List Attached in PDF format"
        Dim sSubject As String = "Re: A/R Aging List"
        'Open Email Modal Dialog Form
        Dim MyRecInvEmail As New EMail(cEMAIL1.ToString, cEMAIL2.ToString, cEMAIL3.ToString, sBody.ToString, "AGING.PDF", sSubject.ToString)
        MyRecInvEmail.ShowDialog()
        MyRecInvEmail.Dispose()
        Me.Refresh()

        Cursor.Current = Cursors.Default
        ' All four buttons are re-enabled together here, unlike preview and print, which enable
        ' e-mail only when a code is entered.
        btnPreview.Enabled = True
        btnExit.Enabled = True
        btnEMail.Enabled = True
        btnPrint.Enabled = True

        'reinit variables on return
        CustID = Nothing
        cEMAIL1 = Nothing
        cEMAIL2 = Nothing
        cEMAIL3 = Nothing
        sBody = Nothing
        sSubject = Nothing
        GC.Collect() 'force garbage collection to recover memory to the OS
    End Sub

End Class
#End Region
