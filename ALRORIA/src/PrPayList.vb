''' <summary>
''' Builds a landscape payables invoice report for an invoice date range, optionally limited to one
''' vendor, and either previews it or sends it to the printer. Both buttons run the same sequence:
''' check the two dates, lay out the shared Pdoc document in PrintPayInvList, call Pdoc.Generate,
''' hand it to PreviewNew, then clear Pdoc for the next run. The report reads from the shared
''' payable, vendor and system value tables in SysVar; it filters the payable table while building
''' and resets that filter afterwards. The vendor box takes a code typed by hand or picked through
''' the LookVend dialog with F5 or a double click, and Validating checks the code before the report
''' runs.
''' </summary>
Public Class PrPayList
    '-------------------------------------------------------------------------
    Private Sub LookVendor()

        ' The shared value is set to a single space before the dialog opens, so on OK the box gets
        ' whatever the dialog left there, or that space if the dialog set nothing.
        SysVar.iStrData = " "
        Dim x As New LookVend(txtVendor.Text.ToString)
        ' Any result other than OK leaves the typed vendor code unchanged.
        If x.ShowDialog = Windows.Forms.DialogResult.OK Then
            txtVendor.Text = SysVar.iStrData.ToString
        End If
        x.Dispose()

    End Sub
    '-------------------------------------------------------------------------
    Private Sub PrPayList_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        ' Pdoc lives as long as the form and is only cleared between runs, so it is disposed here.
        Pdoc.Dispose()
        GC.Collect()

    End Sub
    '-------------------------------------------------------------------------
    Private Sub PrPayList_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        ' Enter is swallowed and turned into Tab, so pressing Enter moves focus to the next field
        ' instead of acting on the control.
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SendKeys.Send("{Tab}")
        End If

    End Sub
    '-------------------------------------------------------------------------
    Private Sub PrPayList_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ToolTip.SetToolTip(btnExit, "Close and Exit Print Payable List")
        ToolTip.SetToolTip(btnPrint, "Print Payables List directly to Printer")
        ToolTip.SetToolTip(btnPreview, "Preview Payables List")

        ToolTip.SetToolTip(C1DFromDate, "Print From Payable Invoice Date")
        ToolTip.SetToolTip(C1DToDate, "Print To Payable Invoice Date")

        ToolTip.SetToolTip(txtVendor, "Enter Vendor Code - Press F5 or Double Click to Search / Browse Vendor File")

        txtVendor.Clear()
        ' The range starts 30 days before today and ends today, using date parts only, so both
        ' ends have no time of day.
        C1DFromDate.Value = DateAdd(DateInterval.Day, -30.0, Now.Date)
        C1DToDate.Value = Now.Date

        Cursor.Current = Cursors.Default

    End Sub
    '-------------------------------------------------------------------------
    Private Sub btnExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnExit.Click

        Me.Close()

    End Sub
    '-------------------------------------------------------------------------
    Private Sub btnPreview_Click(sender As Object, e As EventArgs) Handles btnPreview.Click

        ' The to-date is checked before the from-date, so when both are empty only the to-date
        ' message appears.
        If C1DToDate.ValueIsDbNull = True Then
            MsgBox("Error in To Payables Invoice Date!", MsgBoxStyle.OkOnly, "TO Payable Invoice Date Validation")
            Exit Sub
        End If

        If C1DFromDate.ValueIsDbNull = True Then
            MsgBox("Error in From Payable Invoice Date!", MsgBoxStyle.OkOnly, "From Payable Invoice Date Validation")
            Exit Sub
        End If

        Dim mFromDate As Date
        Dim mToDate As Date
        mFromDate = C1DFromDate.Value
        mToDate = C1DToDate.Value

        ' The comparison is strict, so a range where both ends are the same day is accepted and
        ' lists that single day's invoices.
        If mFromDate.Date > mToDate.Date Then
            MsgBox("Error in Payable Invoice Date Range!", MsgBoxStyle.OkOnly, "Payable Invoice Date Range Validation")
            Exit Sub
        End If

        Cursor.Current = Cursors.WaitCursor

        '**** Disable Menu Buttons ***
        btnPreview.Enabled = False
        ' The buttons stay disabled while the report is built and previewed, so no second run can
        ' start on the shared Pdoc.
        btnExit.Enabled = False
        btnPrint.Enabled = False
        '*****************************

        PrintPayInvList()
        ' PrintPayInvList only adds content to Pdoc, so it must run before Generate lays out the
        ' pages.
        Pdoc.Generate()

        Dim y As New PreviewNew(Pdoc, "Print Payables List", False)
        ' The preview is modal, so the cleanup below runs only after the user closes it.
        y.ShowDialog(Me)

        y.Dispose()
        ' Clearing Pdoc removes this run's body and header, so the next preview or print does not
        ' add to old content.
        Pdoc.Clear()
        GC.Collect()

        '**** Enable Menu Buttons ***
        btnPreview.Enabled = True
        btnExit.Enabled = True
        btnPrint.Enabled = True
        '***************************

        mFromDate = Nothing
        mToDate = Nothing

        Cursor.Current = Cursors.Default

    End Sub
    '-------------------------------------------------------------------------
    Private Sub btnPrint_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPrint.Click

        If C1DToDate.ValueIsDbNull = True Then
            MsgBox("Error in To Payable Invoice Date!", MsgBoxStyle.OkOnly, "TO Payable Invoice Date Validation")
            Exit Sub
        End If

        If C1DFromDate.ValueIsDbNull = True Then
            MsgBox("Error in From Payable Invoice Date!", MsgBoxStyle.OkOnly, "From Payable Invoice Date Validation")
            Exit Sub
        End If

        Dim mFromDate As Date
        Dim mToDate As Date
        mFromDate = C1DFromDate.Value
        mToDate = C1DToDate.Value

        If mFromDate.Date > mToDate.Date Then
            MsgBox("Error in Payable Invoice Date Range!", MsgBoxStyle.OkOnly, "Payable Invoice Date Range Validation")
            Exit Sub
        End If

        Cursor.Current = Cursors.WaitCursor

        '**** Disable Menu Buttons ***
        btnPreview.Enabled = False
        btnExit.Enabled = False
        btnPrint.Enabled = False

        Cursor.Current = Cursors.WaitCursor

        ' Uses the same build and generate sequence as the preview button; the True passed to
        ' PreviewNew is the only difference between the two paths.
        PrintPayInvList()

        Pdoc.Generate()
        Dim y As New PreviewNew(Pdoc, "Print Payables List", True)
        y.Show(Me)

        y.Dispose()
        Pdoc.Clear()
        GC.Collect()
        Focus()

        Cursor.Current = Cursors.Default

        '**** Enable Menu Buttons ***
        btnPreview.Enabled = True
        btnExit.Enabled = True
        btnPrint.Enabled = True
        '***************************
        mFromDate = Nothing
        mToDate = Nothing

    End Sub
    '-------------------------------------------------------------------------
    Private Sub txtVendor_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtVendor.DoubleClick

        Call LookVendor()

    End Sub
    '-------------------------------------------------------------------------
    Private Sub txtVendor_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtVendor.KeyDown

        If e.KeyCode = Keys.F5 Then
            e.Handled = True
            Call LookVendor()
        End If

    End Sub
    '-------------------------------------------------------------------------
    Private Sub txtVendor_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtVendor.Validating

        ' The code is upper-cased and trimmed before lookup, so " ab1 " and "AB1" match the same
        ' vendor record.
        Dim mKey As String = txtVendor.Text.ToString.ToUpper.Trim
        ' The vendor name label is cleared first, so an empty or rejected code never leaves an
        ' earlier vendor's name on screen.
        lblVendName.ResetText()

        If mKey.ToString.Length > 0 Then
            ' Codes shorter than 20 characters go through SysFunc.FillInSpace with width 20 so the
            ' key has the same shape as the one stored under the VENDOR_VENDOR index;
            ' PrintPayInvList uses the same step for its filter.
            If mKey.ToString.Length < 20 Then
                mKey = SysFunc.FillInSpace(mKey.ToString, 20)
            End If

            If SysVar.TVendorTable.Find("VENDOR:" & SysFunc.PrepareStr(mKey.ToString), "VENDOR_VENDOR", False, False) = True Then
                lblVendName.Text = DBFOpen.GetStrData(SysVar.TVendorTable, "Name").ToString.Trim
            Else
                MsgBox("Vendor Code NOT on File.", MsgBoxStyle.Critical, "Vendor Code Validation")
                txtVendor.Clear()
                ' Cancelling the Validating event keeps focus in the vendor box after the bad code
                ' is cleared.
                e.Cancel = True
            End If

        End If

        mKey = Nothing

    End Sub
    '-------------------------------------------------------------------------
    Private Sub PrintPayInvList()

        Dim r As Integer = 0
        Dim mVenName As String = ""
        Dim mPrevVend As String = ""
        Dim mVendor As String = ""

        ' Elements 1 to 5 hold amount, GST, PST, total and outstanding in that order. V is per
        ' vendor and G is the grand total; element 0 of each is never used.
        Dim V(5) As Double
        Dim G(5) As Double

        mVendor = txtVendor.Text.ToString.ToUpper.Trim
        If mVendor.ToString.Length > 0 Then
            If mVendor.ToString.Length < 20 Then
                mVendor = SysFunc.FillInSpace(mVendor.ToString, 20)
            End If
        End If

        '*************************************************
        Dim oHEADER As New C1.C1Preview.RenderTable(Pdoc)
        Dim oBody As New C1.C1Preview.RenderTable(Pdoc)

        ' Page settings are set on every run, so the document gets the same layout whether or not
        ' an earlier run changed it.
        Pdoc.PageLayout.PageSettings.Landscape = True

        Pdoc.PageLayout.PageSettings.BottomMargin = ".3in"
        Pdoc.PageLayout.PageSettings.TopMargin = ".3in"
        Pdoc.PageLayout.PageSettings.RightMargin = ".3in"
        Pdoc.PageLayout.PageSettings.LeftMargin = ".3in"

        Pdoc.Style.FontName = "Times New Roman"

        ' The system value table is positioned on its first record so the company name read for
        ' the header comes from that record.
        SysVar.TSysValueTable.First() ' position on first record

        '********************** PAGE HEADER *******************
        Pdoc.PageLayout.PageHeader = oHEADER
        oHEADER.Cols(0).SizingMode = C1.C1Preview.TableSizingModeEnum.Auto
        oHEADER.Cols(1).SizingMode = C1.C1Preview.TableSizingModeEnum.Auto
        oHEADER.Cols(2).SizingMode = C1.C1Preview.TableSizingModeEnum.Auto
        oHEADER.Style.Spacing.Bottom = "2mm"

        oHEADER.Cols(0).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Left
        oHEADER.Cols(1).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Center
        oHEADER.Cols(2).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Right
        '********************
        oHEADER.Cells(0, 0).SpanCols = 3
        oHEADER.Cells(0, 0).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Center
        oHEADER.Cells(0, 0).Text = DBFOpen.GetStrData(SysVar.TSysValueTable, "Company").ToString.Trim
        oHEADER.Cells(0, 0).Style.FontSize = 12
        oHEADER.Cells(0, 0).Style.FontBold = True
        oHEADER.Cells(0, 0).Style.FontUnderline = True

        oHEADER.Cells(1, 0).Text = "Date: " & Format(Now.Date, "MMM dd, yyyy")
        oHEADER.Cells(1, 0).Style.FontSize = 10
        oHEADER.Cells(1, 0).Style.FontBold = True

        oHEADER.Cells(1, 1).Text = "PAYABLES INVOICE LIST"
        oHEADER.Cells(1, 1).Style.FontSize = 10
        oHEADER.Cells(1, 1).Style.FontBold = True

        ' The bracketed tags are page number fields that the preview engine fills in on each page
        ' when it renders.
        oHEADER.Cells(1, 2).Text = "Page: [PageNo] of  [PageCount]"
        oHEADER.Cells(1, 2).Style.FontSize = 10
        oHEADER.Cells(1, 2).Style.FontBold = True

        oHEADER.Cells(2, 0).SpanCols = 3
        oHEADER.Cells(2, 0).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Center
        ' The header shows the range exactly as the date controls hold it, which is the same range
        ' the payable filter below uses.
        oHEADER.Cells(2, 0).Text = "FROM Payables Invoice Date: " & Format(Me.C1DFromDate.Value, "MMM dd, yyyy") & " TO: " & Format(C1DToDate.Value, "MMM dd, yyyy")
        oHEADER.Cells(2, 0).Style.FontSize = 10
        oHEADER.Cells(2, 0).Style.FontBold = True

        '******************* MAIN BODY *******************************
        r = 0
        ' Row 0 is marked as a repeating header, so the column titles are printed again at the top
        ' of each page.
        oBody.RowGroups(0, 1).PageHeader = True

        oBody.Cells(0, 0).Text = "INV. DATE"
        oBody.Cells(0, 1).Text = "INVOICE"
        oBody.Cells(0, 2).Text = "DESCRIPTION"
        oBody.Cells(0, 3).Text = "AMOUNT"
        ' The GST column title comes from SysFunc.GetTaxText for the to-date, and the PST title
        ' from SysVar.iPstText.
        oBody.Cells(0, 4).Text = SysFunc.GetTaxText("GST", CDate(C1DToDate.Text).Date).ToString.Trim
        oBody.Cells(0, 5).Text = SysVar.iPstText.ToString.Trim
        oBody.Cells(0, 6).Text = "TOTAL"
        oBody.Cells(0, 7).Text = "BALANCE"
        oBody.Cells(0, 8).Text = "PAYABLE TYPE"

        oBody.Rows(0).Style.Font = New Font("TIMES NEW ROMAN", 9, FontStyle.Bold)
        oBody.Rows(0).Style.TextAlignVert = C1.C1Preview.AlignVertEnum.Center
        oBody.Rows(0).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Center
        oBody.Rows(0).Style.BackColor = Color.FromArgb(225, 225, 225)

        oBody.Cols(0).Width = 0.9
        oBody.Cols(1).Width = 1.1
        oBody.Cols(2).Width = 2.4
        oBody.Cols(3).Width = 1.0
        oBody.Cols(4).Width = 0.9
        oBody.Cols(5).Width = 0.9
        oBody.Cols(6).Width = 1.0
        oBody.Cols(7).Width = 1.0
        oBody.Cols(8).Width = 1.4

        oBody.Cols(3).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Right
        oBody.Cols(4).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Right
        oBody.Cols(5).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Right
        oBody.Cols(6).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Right
        oBody.Cols(7).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Right
        '*******************************
        r = 1

        Dim X As Integer = 0
        Dim mSw As Boolean = True
        '***************************************************************
        For X = 1 To 5
            G(X) = 0
        Next X

        lblMsg.Visible = True
        lblMsg.Text = "Processing Payable Invoice List..."
        lblMsg.Refresh()

        Dim mToDate As Date = C1DToDate.Value
        Dim mFromDate As Date = C1DFromDate.Value

        ' The vendor index is set before filtering so the filtered rows come in vendor order,
        ' which the grouping loop below depends on.
        SysVar.TPayableTable.ActiveIndex = "PAYABLE_VENDOR"
        If mVendor.ToString.Trim.Length > 0 Then
            ' With a vendor code the filter adds a vendor match to the inclusive date range.
            ' Without one every vendor with invoices in the range is listed.
            SysVar.TPayableTable.SetFilter("(INVDATE >= '" & SysFunc.RetDBDateFormat(mFromDate.Date) & "' AND INVDATE <= '" & SysFunc.RetDBDateFormatTime(mToDate.Date) & "') AND VENDOR = " & SysFunc.PrepareStr(mVendor.ToString), True)
        Else
            SysVar.TPayableTable.SetFilter("INVDATE >= '" & SysFunc.RetDBDateFormat(mFromDate.Date) & "' AND INVDATE <= '" & SysFunc.RetDBDateFormatTime(mToDate.Date) & "'", True)
        End If
        SysVar.TPayableTable.First()

        ' The outer loop handles one vendor per pass. The inner loop keeps reading while the
        ' Vendor field equals the value saved in mPrevVend, so a change of vendor ends the group.
        Do While Not SysVar.TPayableTable.EndOfTable

            For X = 1 To 5
                V(X) = 0
            Next X
            mSw = False
            mPrevVend = DBFOpen.GetStrData(SysVar.TPayableTable, "Vendor").ToString
            Do While DBFOpen.GetStrData(SysVar.TPayableTable, "Vendor").ToString = mPrevVend.ToString And Not SysVar.TPayableTable.EndOfTable
                ' mSw marks the first invoice of a group, which is when the shaded heading row is
                ' written; a group with at least one invoice always sets it.
                If mSw = False Then
                    mSw = True
                    lblMsg.Text = "Processing Vendor: " & mPrevVend.ToString.Trim
                    lblMsg.Refresh()

                    oBody.Cells(r, 0).SpanCols = 9

                    mVenName = ""
                    ' If the vendor is not found in the vendor table, the heading row stays blank
                    ' and shows no code either.
                    If SysVar.TVendorTable.Find("VENDOR:" & SysFunc.PrepareStr(mPrevVend.ToString), "VENDOR_VENDOR", False, False) = True Then
                        mVenName = DBFOpen.GetStrData(SysVar.TVendorTable, "Name").ToString.Trim & "  " & mPrevVend.ToString.Trim
                    End If
                    oBody.Cells(r, 0).Text = mVenName.ToString

                    oBody.Rows(r).Style.Font = New Font("TIMES NEW ROMAN", 9, FontStyle.Bold)
                    oBody.Rows(r).Style.BackColor = Color.FromArgb(225, 225, 225)

                    r = r + 1
                End If

                ' An invoice with no date prints a blank date cell instead of failing in Format.
                If SysVar.TPayableTable.Get("InvDate").IsNull Then
                    oBody.Cells(r, 0).Text = " "
                Else
                    oBody.Cells(r, 0).Text = Format(SysVar.TPayableTable.Get("InvDate").Value, "MMM dd, yyyy")
                End If

                oBody.Cells(r, 1).Text = DBFOpen.GetStrData(SysVar.TPayableTable, "InvoiceNum").ToString.Trim
                oBody.Cells(r, 2).Text = DBFOpen.GetStrData(SysVar.TPayableTable, "Descript").ToString.Trim
                oBody.Cells(r, 3).Text = Format(DBFOpen.GetDoubleData(SysVar.TPayableTable, "Amount"), "$###,###,##0.00")
                oBody.Cells(r, 4).Text = Format(DBFOpen.GetDoubleData(SysVar.TPayableTable, "Gst"), "$###,###,##0.00")
                oBody.Cells(r, 5).Text = Format(DBFOpen.GetDoubleData(SysVar.TPayableTable, "Pst"), "$###,###,##0.00")
                oBody.Cells(r, 6).Text = Format(DBFOpen.GetDoubleData(SysVar.TPayableTable, "Total"), "$###,###,##0.00")
                oBody.Cells(r, 7).Text = Format(DBFOpen.GetDoubleData(SysVar.TPayableTable, "Outstand"), "$###,###,##0.00")
                oBody.Cells(r, 8).Text = DBFOpen.GetStrData(SysVar.TPayableTable, "APCode").ToString.Trim

                ' Each invoice's five amounts are added to the vendor sums and then rounded to 2
                ' places. For example, invoices of 100.10 and 50.25 leave V(1) at 150.35.
                V(1) += DBFOpen.GetDoubleData(SysVar.TPayableTable, "Amount")
                V(2) += DBFOpen.GetDoubleData(SysVar.TPayableTable, "Gst")
                V(3) += DBFOpen.GetDoubleData(SysVar.TPayableTable, "Pst")
                V(4) += DBFOpen.GetDoubleData(SysVar.TPayableTable, "Total")
                V(5) += DBFOpen.GetDoubleData(SysVar.TPayableTable, "OutSTand")

                For X = 1 To 5
                    V(X) = Math.Round(V(X), 2)
                Next X

                oBody.Rows(r).Style.Font = New Font("TIMES NEW ROMAN", 9, FontStyle.Regular)

                r = r + 1
                ' Moving to the next record here is what lets the inner loop's vendor check see
                ' the next vendor, or the end of the table.
                SysVar.TPayableTable.Next()
            Loop

            ' After each vendor the code writes three rows: an empty row spanning all columns, a
            ' bold row with the vendor totals, and an empty shaded row as a separator.
            If mSw = True Then
                oBody.Cells(r, 0).SpanCols = 9
                r = r + 1
                oBody.Cells(r, 0).SpanCols = 2
                oBody.Cells(r, 0).Text = " VENDOR TOTALS:"

                oBody.Cells(r, 3).Text = Format(V(1), "$###,###,##0.00")
                oBody.Cells(r, 4).Text = Format(V(2), "$###,###,##0.00")
                oBody.Cells(r, 5).Text = Format(V(3), "$###,###,##0.00")
                oBody.Cells(r, 6).Text = Format(V(4), "$###,###,##0.00")
                oBody.Cells(r, 7).Text = Format(V(5), "$###,###,##0.00")

                oBody.Rows(r).Style.Font = New Font("TIMES NEW ROMAN", 9, FontStyle.Bold)

                r = r + 1

                For X = 1 To 5
                    ' The vendor sums are added into the grand totals only after the group ends,
                    ' and the grand totals are rounded to 2 places each time.
                    G(X) = G(X) + V(X)
                    G(X) = Math.Round(G(X), 2)
                Next X

                oBody.Rows(r).Style.BackColor = Color.FromArgb(225, 225, 225)
                r = r + 1
                mSw = False
            End If
            ' When one vendor was requested, the loop stops after the first group.
            If mVendor.ToString.Trim.Length > 0 Then Exit Do

        Loop

        ' The grand totals row is written even when no invoices matched, and then shows 0.00 in
        ' each amount column.
        oBody.Cells(r, 0).SpanCols = 9
        r = r + 1
        oBody.Cells(r, 0).SpanCols = 2
        oBody.Cells(r, 0).Text = " GRAND TOTALS:"

        oBody.Cells(r, 3).Text = Format(G(1), "$###,###,##0.00")
        oBody.Cells(r, 4).Text = Format(G(2), "$###,###,##0.00")
        oBody.Cells(r, 5).Text = Format(G(3), "$###,###,##0.00")
        oBody.Cells(r, 6).Text = Format(G(4), "$###,###,##0.00")
        oBody.Cells(r, 7).Text = Format(G(5), "$###,###,##0.00")

        oBody.Rows(r).Style.Font = New Font("TIMES NEW ROMAN", 9, FontStyle.Bold)

        '*************************************************
        r = r + 1
        oBody.CellStyle.FontSize = 9
        oBody.CellStyle.Padding.All = "1mm"

        ' Borders and grid lines are set after all rows exist, so they apply to the whole table as
        ' built.
        oBody.Style.Borders.All = New C1.C1Preview.LineDef("1pt", Color.Black)
        oBody.Style.GridLines.All = New C1.C1Preview.LineDef("1pt", Color.Black)
        oBody.Style.GridLines.Horz = New C1.C1Preview.LineDef("1pt", Color.Black)
        oBody.Style.GridLines.Vert = New C1.C1Preview.LineDef("1pt", Color.Black)

        ' The body table is attached to Pdoc here; the header table was already attached as the
        ' page header above.
        Pdoc.Body.Children.Add(oBody)

        oBody = Nothing
        oHEADER = Nothing
        '*************************************************

        r = 0
        mVenName = Nothing
        mPrevVend = Nothing
        mVendor = Nothing
        Erase V
        Erase G
        mToDate = Nothing
        mFromDate = Nothing
        X = Nothing
        mSw = Nothing

        lblMsg.Visible = False
        ' The filter is removed and the table moved back to its first record, so later users of
        ' the shared payable table see all of its rows.
        SysVar.TPayableTable.ResetFilter()
        SysVar.TPayableTable.First()
        GC.Collect()

    End Sub
    '-------------------------------------------------------------------------

End Class
