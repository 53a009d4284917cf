' Builds a landscape report of one customer's closed, due, non-void invoices within a chosen
' invoice-date range, then previews it, prints it, or exports it to PDF and opens an e-mail form.
' Each action handler checks the date pickers, disables the buttons and calls PrintCustInvList to
' fill Pdoc. It then calls Pdoc.Generate, hands the document on, and calls Pdoc.Clear so the next
' run starts from an empty document. PrintCustInvList filters and walks the shared invoice table
' in SysVar, then resets the filter and moves back to the first row so other code sees the table
' unfiltered. The constructor sets cCust, and every report build reads it.
Imports System.Math

Public Class PrCRunTot

    ' *** Print Customer Invoice List by Date *** \
    Dim cCust As String

    Public Sub New(ByVal cC As String)
        MyBase.New()
        InitializeComponent()
        ' ToString on a Nothing argument throws a NullReferenceException, so a customer id must be
        ' supplied.
        cCust = cC.ToString
    End Sub

    Private Sub PrCRunTot_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        cCust = Nothing
        ' Pdoc is disposed here, so the form cannot build another report after it starts closing.
        Pdoc.Dispose()
    End Sub

    Private Sub PrCRunTot_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        'For the Enter Key, sub in the Tab Key
        If e.KeyCode = Keys.Enter Then
            ' Marking the key handled stops Enter from reaching the focused control, and the Tab
            ' keystroke then moves focus to the next control.
            e.Handled = True
            SendKeys.Send("{Tab}")
        End If
    End Sub

    Private Sub PrCRunTot_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        'Set Tool Tips
        ToolTip.SetToolTip(btnExit, "Close and Exit Print Customer Outstanding Invoice List by Invoice Date")
        ToolTip.SetToolTip(btnPrint, "Print Customer Outstanding Invoice List by Invoice Date directly to Printer")
        ToolTip.SetToolTip(btnEMail, "E-Mail Customer Outstanding Invoice List by Invoice Date")
        ToolTip.SetToolTip(btnPreview, "Preview Customer Outstanding Invoice List by Invoice Date")
        ToolTip.SetToolTip(C1DFromDate, "Print From Invoice Date")
        ToolTip.SetToolTip(C1DToDate, "Print To Invoice Date")

        ' The default range covers the last 30 days up to today; if today is the 31st of a 31-day
        ' month, From becomes the 1st of the same month.
        C1DFromDate.Value = DateAdd(DateInterval.Day, -30, Now.Date)
        C1DToDate.Value = Now.Date

        System.Windows.Forms.Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' Empty dates are rejected here; the date range is not checked, unlike Preview and Print.
    ''' </summary>
    Private Sub btnEMail_Click(sender As Object, e As EventArgs) Handles btnEMail.Click
        If MsgBox("E-Mail Customer Outstanding List by Invoice Date in PDF format?", MsgBoxStyle.YesNo, "E-Mail Customer Outstanding List by Invoice Date") = MsgBoxResult.Yes Then

            If C1DToDate.ValueIsDbNull = True Then
                MsgBox("Error in To Invoice Date!", MsgBoxStyle.OkOnly, "TO Invoice Date Validation")
                Exit Sub
            End If

            If C1DFromDate.ValueIsDbNull = True Then
                MsgBox("Error in From Invoice Date!", MsgBoxStyle.OkOnly, "From Invoice Date Validation")
                Exit Sub
            End If

            ' The buttons stay disabled until the e-mail dialog closes, so a second click cannot
            ' start another build on the shared Pdoc and invoice table.
            btnPreview.Enabled = False
            btnExit.Enabled = False
            btnPrint.Enabled = False
            btnEMail.Enabled = False
            Cursor.Current = Cursors.WaitCursor

            Dim Msg As New frmStatus
            Msg.Show("Creating PDF File.... Please wait.....")

            'Set up Report
            PrintCustInvList()
            ' Generate must follow PrintCustInvList, because the render tables only become pages
            ' at this point; Export then writes those pages.
            Pdoc.Generate()

            'Create PDF File
            Cursor.Current = Cursors.WaitCursor
            ' The file goes to the user data folder, and only its bare name is passed to the EMail
            ' form below. Each run overwrites the previous OUTSTAND.PDF.
            Pdoc.Export(SysFunc.ReturnUserDataPath.ToString & "OUTSTAND.PDF", True)
            ' Clearing after export empties Pdoc, so the next Preview or Print does not append to
            ' this report.
            Pdoc.Clear()
            Cursor.Current = Cursors.WaitCursor

            Msg.Dispose()

            'Get E-Mail Address for Customer
            Dim cEMail As String = ""
            Dim cEMail2 As String = ""
            Dim cEMail3 As String = ""

            ' The reshaped id is stored back into the field, so later report builds from this form
            ' use the FillInSpace form of cCust.
            cCust = SysFunc.FillInSpace(cCust.ToString, 20)

            ' If no customer row matches, all three addresses stay empty strings and the e-mail
            ' form still opens with blank recipients.
            If SysVar.TCustomerTable.Find("CUST_ID:" & SysFunc.PrepareStr(cCust.ToString), "CUSTOMER_CUSTID", False, False) = True Then
                cEMail = DBFOpen.GetStrData(SysVar.TCustomerTable, "EMail").ToString.Trim.ToLower
                cEMail2 = DBFOpen.GetStrData(SysVar.TCustomerTable, "EMail2").ToString.Trim.ToLower
                cEMail3 = DBFOpen.GetStrData(SysVar.TCustomerTable, "EMail3").ToString.Trim.ToLower
            End If

            'Set Up E-mail and Attachment information
            Dim cBody As String = "Customer Outstanding List by Invoice Date Attached in PDF format"
            Dim cSubject As String = "Re: Customer Outstanding List"

            Dim EMailForm As New EMail(cEMail.ToString, cEMail2.ToString, cEMail3.ToString, cBody.ToString, "OUTSTAND.PDF", cSubject.ToString)
            EMailForm.ShowDialog()
            EMailForm.Dispose()


            Me.Refresh()
            Cursor.Current = Cursors.Default
            btnPreview.Enabled = True
            btnExit.Enabled = True
            btnEMail.Enabled = True
            btnPrint.Enabled = True

            cEMail = Nothing
            cEMail2 = Nothing
            cEMail3 = Nothing
            cBody = Nothing
            cSubject = Nothing

            GC.Collect()
        End If
    End Sub

    Private Sub btnExit_Click(sender As Object, e As EventArgs) Handles btnExit.Click
        'Cancel Report
        Me.DialogResult = System.Windows.Forms.DialogResult.No
    End Sub
    Private Sub btnPreview_Click(sender As Object, e As EventArgs) Handles btnPreview.Click

        If C1DToDate.ValueIsDbNull = True Then
            MsgBox("Error in To Invoice Date!", MsgBoxStyle.OkOnly, "TO Invoice Date Validation")
            Exit Sub
        End If

        If C1DFromDate.ValueIsDbNull = True Then
            MsgBox("Error in From Invoice Date!", MsgBoxStyle.OkOnly, "From Invoice Date Validation")
            Exit Sub
        End If

        Dim DTE1 As Date = C1DFromDate.Value
        Dim DTE2 As Date = C1DToDate.Value

        ' Only the date parts are compared, so a From date equal to the To date is accepted as a
        ' one-day range.
        If DTE1.Date > DTE2.Date Then
            MsgBox("Error in Invoice Date Range!", MsgBoxStyle.OkOnly, "Invoice Date Range Validation")
            Exit Sub
        End If

        Cursor.Current = Cursors.WaitCursor
        btnPreview.Enabled = False
        btnExit.Enabled = False
        btnPrint.Enabled = False
        btnEMail.Enabled = False

        'Call Routine to Print the Report
        PrintCustInvList()
        Pdoc.Generate()
        ' ShowDialog blocks until the preview window closes, so Dispose and Clear run only after
        ' the user is done with it.
        Dim Pv As New PreviewNew(Pdoc, "Print Customer Invoice List by Invoice Date", False)
        Pv.ShowDialog(Me)
        Pv.Dispose()
        Pdoc.Clear()
        GC.Collect()

        btnPreview.Enabled = True
        btnExit.Enabled = True
        btnPrint.Enabled = True
        btnEMail.Enabled = True

        Cursor.Current = Cursors.Default

        DTE1 = Nothing
        DTE2 = Nothing

    End Sub

    Private Sub btnPrint_Click(sender As Object, e As EventArgs) Handles btnPrint.Click

        If C1DToDate.ValueIsDbNull = True Then
            MsgBox("Error in To Invoice Date!", MsgBoxStyle.OkOnly, "TO Invoice Date Validation")
            Exit Sub
        End If

        If C1DFromDate.ValueIsDbNull = True Then
            MsgBox("Error in From Invoice Date!", MsgBoxStyle.OkOnly, "From Invoice Date Validation")
            Exit Sub
        End If

        Dim DTE1 As Date = C1DFromDate.Value
        Dim DTE2 As Date = C1DToDate.Value

        If DTE1.Date > DTE2.Date Then
            MsgBox("Error in Invoice Date Range!", MsgBoxStyle.OkOnly, "Invoice Date Range Validation")
            Exit Sub
        End If

        Cursor.Current = Cursors.WaitCursor
        btnPreview.Enabled = False
        btnExit.Enabled = False
        btnPrint.Enabled = False
        btnEMail.Enabled = False

        Cursor.Current = Cursors.WaitCursor

        'Call Routine to Print the Report
        PrintCustInvList()
        Pdoc.Generate()
        ' Uses the same build as Preview, but passes True to PreviewNew and opens it with Show
        ' instead of ShowDialog.
        Dim Pv As New PreviewNew(Pdoc, "Print Customer Invoice List by Invoice Date", True)
        Pv.Show(Me)
        Pv.Dispose()
        Pdoc.Clear()
        GC.Collect()
        Me.Focus()

        Cursor.Current = Cursors.Default
        btnPreview.Enabled = True
        btnExit.Enabled = True
        btnPrint.Enabled = True
        btnEMail.Enabled = True

        DTE1 = Nothing
        DTE2 = Nothing
    End Sub
    ''' <summary>
    ''' Fills Pdoc with two tables: rt becomes the page header and rtLst becomes the body. In both
    ''' customer and report totals, index 1 holds the invoice totals, index 2 the balances and index
    ''' 3 the running outstanding amount. Index 0 of each four-slot array is never used.
    ''' </summary>
    Private Sub PrintCustInvList()

        Dim nCt As Integer = 0
        Dim cCustId As String = ""
        Dim nCustTot(3) As Double
        Dim nRepTot(3) As Double

        Dim rt As New C1.C1Preview.RenderTable(Pdoc)
        Dim rtLst As New C1.C1Preview.RenderTable(Pdoc)

        'Set Page options
        Pdoc.PageLayout.PageSettings.Landscape = True
        Pdoc.PageLayout.PageSettings.BottomMargin = ".3in"
        Pdoc.PageLayout.PageSettings.TopMargin = ".3in"
        Pdoc.PageLayout.PageSettings.RightMargin = ".3in"
        Pdoc.PageLayout.PageSettings.LeftMargin = ".3in"
        Pdoc.Style.FontName = "Times New Roman"

        'Set Print related Options
        SysVar.TSysValueTable.First()

        'Load Report Header
        Pdoc.PageLayout.PageHeader = rt
        rt.Cols(0).SizingMode = CType(2, C1.C1Preview.TableSizingModeEnum)
        rt.Cols(1).SizingMode = CType(2, C1.C1Preview.TableSizingModeEnum)
        rt.Cols(2).SizingMode = CType(2, C1.C1Preview.TableSizingModeEnum)
        rt.Style.Spacing.Bottom = "2mm"
        rt.Cols(0).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Left
        rt.Cols(1).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Center
        rt.Cols(2).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Right

        ' Row 0 holds the company name from the first system-values row, centred across all three
        ' columns.
        rt.Cells(0, 0).SpanCols = 3
        rt.Cells(0, 0).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Center
        rt.Cells(0, 0).Text = DBFOpen.GetStrData(SysVar.TSysValueTable, "Company").ToString.Trim
        rt.Cells(0, 0).Style.FontSize = 12
        rt.Cells(0, 0).Style.FontBold = True
        rt.Cells(0, 0).Style.FontUnderline = True

        rt.Cells(1, 0).Text = "Date: " & Format(Now.Date, "MMM dd, yyyy")
        rt.Cells(1, 0).Style.FontSize = 10
        rt.Cells(1, 0).Style.FontBold = True

        rt.Cells(1, 1).Text = "INVOICE LIST BY INVOICE DATE"
        rt.Cells(1, 1).Style.FontSize = 12
        rt.Cells(1, 1).Style.FontBold = True

        ' The bracketed tags are filled in by the preview engine when pages are generated, so each
        ' page shows its own number and the total page count.
        rt.Cells(1, 2).Text = "Page: [PageNo] of  [PageCount]"
        rt.Cells(1, 2).Style.FontSize = 10
        rt.Cells(1, 2).Style.FontBold = True

        rt.Cells(2, 0).SpanCols = 3
        rt.Cells(2, 0).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Center
        ' This line repeats the chosen range so the printed page shows which invoice dates were
        ' included.
        rt.Cells(2, 0).Text = "From Invoice Date: " & Format(C1DFromDate.Value, "MMM dd, yyyy") & " TO: " & Format(C1DToDate.Value, "MMM dd, yyyy")
        rt.Cells(2, 0).Style.FontSize = 10
        rt.Cells(2, 0).Style.FontBold = True

        rt.Cells(3, 0).SpanCols = 3
        rt.Cells(3, 0).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Center
        rt.Cells(3, 0).Text = "CUSTOMER: " & SysFunc.GetCustomerName(cCust.ToString).ToString.Trim & "   " & cCust.ToString.Trim
        rt.Cells(3, 0).Style.FontSize = 12
        rt.Cells(3, 0).Style.FontBold = True

        nCt = 0
        ' Marking row 0 as a page-header row group repeats the column titles at the top of every
        ' page the list spans.
        rtLst.RowGroups(0, 1).PageHeader = True

        'Set Up Column Headers
        rtLst.Cells(0, 0).Text = "INVOICE DATE"
        rtLst.Cells(0, 1).Text = "INVOICE"
        rtLst.Cells(0, 2).Text = "UNIT #"
        rtLst.Cells(0, 3).Text = "TOTAL"
        rtLst.Cells(0, 4).Text = "BALANCE"
        rtLst.Cells(0, 5).Text = "OUTSTANDING FOR PERIOD"

        'Set Column Widths
        rtLst.Cols(0).Width = 1.3
        rtLst.Cols(1).Width = 0.9
        rtLst.Cols(2).Width = 1.0
        rtLst.Cols(3).Width = 1.1
        rtLst.Cols(4).Width = 1.1
        rtLst.Cols(5).Width = 1.4

        'Set Column Headers
        rtLst.Rows(0).Style.Font = New Font("TIMES NEW ROMAN", 10, FontStyle.Bold)
        rtLst.Rows(0).Style.TextAlignVert = C1.C1Preview.AlignVertEnum.Center
        rtLst.Rows(0).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Center
        rtLst.Rows(0).Style.BackColor = System.Drawing.Color.FromArgb(225, 225, 225)

        rtLst.Cols(3).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Right
        rtLst.Cols(4).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Right
        rtLst.Cols(5).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Right

        ' Detail rows start at row 1 because row 0 holds the column titles.
        nCt = 1
        Dim dAsOfDate As Date
        Dim dBegDate As Date
        Dim nInvNo As Int64 = 0

        For X As Int64 = 1 To 3
            nRepTot(X) = 0
        Next

        dAsOfDate = C1DToDate.Value
        dBegDate = C1DFromDate.Value
        SysVar.TInvoiceTable.ActiveIndex = "INVOICE_CUSTINV"
        ' The filter limits rows to this customer, invoice dates from the start of From through
        ' To, and non-void invoices. The From and To dates are formatted by two different SysFunc
        ' routines.
        SysVar.TInvoiceTable.SetFilter("CUST_ID = " & SysFunc.PrepareStr(cCust.ToString) _
            & " AND (INVDATE >= '" & SysFunc.RetDBDateFormat(dBegDate.Date) & "' AND INVDATE <= '" & SysFunc.RetDBDateFormatTime(dAsOfDate.Date) & "') AND VOID = False", True)
        Dim nLength As Int64 = cCust.ToString.Trim.Length
        SysVar.TInvoiceTable.ActiveIndex = "INVOICE_CUSTINV"
        SysVar.TInvoiceTable.First()

        ' The outer loop handles one Cust_Id group per pass. The inner loop reads rows while the
        ' id stays the same and stops at the end of the table.
        Do While SysVar.TInvoiceTable.EndOfTable() = False

            For X As Int64 = 1 To 3
                nCustTot(X) = 0
            Next
            cCustId = DBFOpen.GetStrData(SysVar.TInvoiceTable, "Cust_Id").ToString
            Do While DBFOpen.GetStrData(SysVar.TInvoiceTable, "Cust_Id").ToString = cCustId.ToString _
                And SysVar.TInvoiceTable.EndOfTable() = False

                ' Only rows whose InvStat is CLOSED, ignoring case, and whose Status is exactly
                ' DUE after trimming are listed. Other rows still reach Next below, so the loop
                ' always advances.
                If (DBFOpen.GetStrData(SysVar.TInvoiceTable, "InvStat").ToString.Trim.ToUpper = "CLOSED") _
                    And DBFOpen.GetStrData(SysVar.TInvoiceTable, "Status").ToString.Trim = "DUE" Then

                    nInvNo = DBFOpen.GetInt64Data(SysVar.TInvoiceTable, "Invoice")

                    ' The balance is added before column 5 is written, so each row's running
                    ' figure includes that row. For balances of 100.00 and 50.25, column 5 shows
                    ' $100.00 and then $150.25.
                    nCustTot(3) = nCustTot(3) + DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "OutStand")

                    If SysVar.TInvoiceTable.Get("InvDate").IsNull = True Then
                        ' A null invoice date gets a single space, so the row still has a date
                        ' cell.
                        rtLst.Cells(nCt, 0).Text = " "
                    Else
                        rtLst.Cells(nCt, 0).Text = Format(SysVar.TInvoiceTable.Get("InvDate").Value, "MMM dd, yyyy")
                    End If

                    rtLst.Cells(nCt, 1).Text = nInvNo
                    rtLst.Cells(nCt, 2).Text = DBFOpen.GetStrData(SysVar.TInvoiceTable, "UnitNo").ToString.Trim
                    ' With this pattern, 1234.5 prints as $1,234.50 and 0 prints as $0.00.
                    rtLst.Cells(nCt, 3).Text = Format(DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "Total"), "$###,###,##0.00")
                    rtLst.Cells(nCt, 4).Text = Format(DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "Outstand"), "$###,###,##0.00")
                    rtLst.Cells(nCt, 5).Text = Format(nCustTot(3), "$###,###,##0.00")
                    rtLst.Rows(nCt).Style.Font = New Font("TIMES NEW ROMAN", 10, FontStyle.Regular)

                    nCustTot(1) = nCustTot(1) + DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "Total")
                    nCustTot(2) = nCustTot(2) + DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "OutStand")

                    ' Rounding each running sum to two decimals after every invoice keeps the
                    ' totals at whole cents.
                    For X As Int64 = 1 To 3
                        nCustTot(X) = Round(nCustTot(X), 2)
                        nCustTot(X) = Round(nCustTot(X), 2)
                    Next
                    ' nCt advances only for listed invoices, so skipped rows leave no gap in the
                    ' table.
                    nCt = nCt + 1
                End If
                SysVar.TInvoiceTable.Next()
            Loop

            ' After the last detail row, an empty row spanning all six columns separates the
            ' details from the totals line.
            rtLst.Cells(nCt, 0).SpanCols = 6
            nCt = nCt + 1
            'Prepare Report Total Line
            rtLst.Cells(nCt, 0).SpanCols = 3
            rtLst.Rows(nCt).Style.Font = New Font("TIMES NEW ROMAN", 10, FontStyle.Bold)
            rtLst.Cells(nCt, 0).Text = " CUSTOMER TOTALS:"
            rtLst.Cells(nCt, 3).Text = Format(nCustTot(1), "$###,###,##0.00")
            rtLst.Cells(nCt, 4).Text = Format(nCustTot(2), "$###,###,##0.00")
            rtLst.Cells(nCt, 5).Text = Format(nCustTot(3), "$###,###,##0.00")
            nCt = nCt + 1

            'Do totals by Customer
            For X As Int64 = 1 To 3
                ' The customer sums are added into the report totals and rounded to cents after
                ' each group.
                nRepTot(X) = nRepTot(X) + nCustTot(X)
                nRepTot(X) = Round(nRepTot(X), 2)
            Next
            ' A grey-shaded row closes each customer block, matching the colour of the
            ' column-title row.
            rtLst.Rows(nCt).Style.BackColor = System.Drawing.Color.FromArgb(225, 225, 225)
            nCt = nCt + 1

            ' When cCust is not blank after trimming, the outer loop stops after its first group.
            ' When it is blank, the loop goes on to the next Cust_Id group until the table ends.
            If cCust.ToString.Trim.Length > 0 Then
                Exit Do
            End If

        Loop

        ' A trailing empty row spans the full width. nCt is then advanced twice, past that row and
        ' one more.
        rtLst.Cells(nCt, 0).SpanCols = 6
        nCt = nCt + 1

        nCt = nCt + 1

        ' These styles are set after the rows are filled and apply to the whole table: 1mm cell
        ' padding and 1pt black borders and grid lines.
        rtLst.CellStyle.FontSize = 9
        rtLst.CellStyle.Padding.All = "1mm"
        rtLst.Style.Borders.All = New C1.C1Preview.LineDef("1pt", Color.Black)
        rtLst.Style.GridLines.All = New C1.C1Preview.LineDef("1pt", System.Drawing.Color.Black)
        rtLst.Style.GridLines.Horz = New C1.C1Preview.LineDef("1pt", System.Drawing.Color.Black)
        rtLst.Style.GridLines.Vert = New C1.C1Preview.LineDef("1pt", System.Drawing.Color.Black)

        ' Only rtLst goes into the body. rt reaches the page through the PageHeader assignment
        ' made earlier.
        Pdoc.Body.Children.Add(rtLst)

        rtLst = Nothing
        rt = Nothing
        nCt = Nothing
        cCustId = Nothing
        nCustTot = Nothing
        nRepTot = Nothing
        dAsOfDate = Nothing
        dBegDate = Nothing
        nInvNo = Nothing

        ' The filter is removed and the cursor returns to the first row, so other code that uses
        ' the shared invoice table does not inherit this report's filter or position.
        SysVar.TInvoiceTable.ResetFilter()
        SysVar.TInvoiceTable.First()
        GC.Collect()

    End Sub

End Class
