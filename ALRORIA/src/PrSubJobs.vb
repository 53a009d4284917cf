''' <summary>
''' Builds and shows a landscape sublet job report for a date range, with an optional single vendor,
''' using the C1 preview document Pdoc. The Preview and Print buttons check the two dates, then call
''' PrintSubJobList. That method fills a page header and one table from the shared
''' SysVar.TSubLetTable, grouping rows by vendor with subtotals, then grand totals. Pdoc is
''' generated, shown through PreviewNew, and cleared afterwards. The vendor box is upper-cased and
''' checked against SysVar.TVendorTable when it loses focus. F5 or a double click opens LookVend,
''' and its pick comes back through SysVar.iStrData.
''' </summary>
Public Class PrSubJobs

    Private Sub LookVendorCode()
        ' The dialog leaves its choice in SysVar.iStrData, so the field is seeded first so that a
        ' value left by an earlier lookup is not copied in. The field is read back only when the
        ' dialog returns OK.
        SysVar.iStrData = " "
        Dim vLookCode As New LookVend(txtVendor.Text.ToString)
        If vLookCode.ShowDialog() = DialogResult.OK Then
            txtVendor.Text = SysVar.iStrData.ToString.Trim
        End If
        vLookCode.Dispose()
    End Sub

    Private Sub PrSubJobs_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Pdoc lives as long as the form and is refilled on every run, so it is disposed only
        ' here, when the form closes.
        Pdoc.Dispose()
        GC.Collect()
    End Sub
    Private Sub PrSubJobs_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        ' Enter is changed into Tab so the user can step through the date and vendor fields with
        ' Enter. Marking the key handled stops the default Enter action.
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SendKeys.Send("{Tab}")
        End If
    End Sub
    Private Sub PrSubJobs_Load(sender As Object, e As System.EventArgs) Handles Me.Load
        ToolTip.SetToolTip(btnExit, "Close and Exit Print Sublet Jobs List")
        ToolTip.SetToolTip(btnPrint, "Print Sublet Jobs List directly to Printer")
        ToolTip.SetToolTip(btnPreview, "Preview Sublet Jobs List")
        ToolTip.SetToolTip(C1DFromDate, "Print From Job Date")
        ToolTip.SetToolTip(C1DToDate, "Print To Job Date")
        ToolTip.SetToolTip(txtVendor, "Enter Vendor Code - Press F5 or Double Click to Search / Browse Vendor File")
        txtVendor.Clear()
        txtVendor.CharacterCasing = CharacterCasing.Upper
        ' The default range is the last 30 days. Opened on day D, From is D minus 30 and To is D,
        ' both without a time part.
        C1DFromDate.Value = DateAdd(DateInterval.Day, -30, Now.Date)
        C1DToDate.Value = Now.Date
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub btnExit_Click(sender As System.Object, e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub
    Private Sub btnPreview_Click(sender As System.Object, e As System.EventArgs) Handles btnPreview.Click
        ' The same checks appear in btnPrint_Click. Either date may be empty, and From after To is
        ' refused. For example, From the 10th and To the 9th of the same month exits here before
        ' any report work starts.
        If C1DToDate.ValueIsDbNull Then
            MsgBox("Error in To Job Date!", MsgBoxStyle.OkOnly, "TO Job Date Validation")
            Exit Sub
        End If
        If C1DFromDate.ValueIsDbNull Then
            MsgBox("Error in From Job Date!", MsgBoxStyle.OkOnly, "From Job Date Validation")
            Exit Sub
        End If
        Dim vSJDate18 As Date = CDate(C1DFromDate.Value)
        Dim vFJDate18 As Date = CDate(C1DToDate.Value)
        If vSJDate18.Date > vFJDate18.Date Then
            MsgBox("Error in Job Date Range!", MsgBoxStyle.OkOnly, "Job Date Range Validation")
            Exit Sub
        End If
        Cursor.Current = Cursors.WaitCursor
        ' All three buttons stay disabled while the report is built, so a second click cannot
        ' start another run on the shared Pdoc and tables.
        btnPreview.Enabled = False
        btnExit.Enabled = False
        btnPrint.Enabled = False
        PrintSubJobList()
        ' Generate lays out the table and header that PrintSubJobList added. This also resolves
        ' the page number tags.
        Pdoc.Generate()
        Dim ePview As New PreviewNew(Pdoc, "Print Sublet Job Requests List", False)
        ePview.ShowDialog(Me)
        ePview.Dispose()
        ' PrintSubJobList adds a new table to Pdoc.Body on each call. Without Clear, the next
        ' preview would also contain the earlier table.
        Pdoc.Clear()
        GC.Collect()
        btnPreview.Enabled = True
        btnExit.Enabled = True
        btnPrint.Enabled = True
        Cursor.Current = Cursors.Default
        vSJDate18 = Nothing
        vFJDate18 = Nothing
    End Sub
    Private Sub btnPrint_Click(sender As System.Object, e As System.EventArgs) Handles btnPrint.Click
        If C1DToDate.ValueIsDbNull Then
            MsgBox("Error in To Job Date!", MsgBoxStyle.OkOnly, "TO Job Date Validation")
            Exit Sub
        End If
        If C1DFromDate.ValueIsDbNull Then
            MsgBox("Error in From Job Date!", MsgBoxStyle.OkOnly, "From Job Date Validation")
            Exit Sub
        End If
        Dim vSJDate18 As Date = CDate(C1DFromDate.Value)
        Dim vFJDate18 As Date = CDate(C1DToDate.Value)
        If vSJDate18.Date > vFJDate18.Date Then
            MsgBox("Error in Job Date Range!", MsgBoxStyle.OkOnly, "Job Date Range Validation")
            Exit Sub
        End If
        Cursor.Current = Cursors.WaitCursor
        btnPreview.Enabled = False
        btnExit.Enabled = False
        btnPrint.Enabled = False
        Cursor.Current = Cursors.WaitCursor
        PrintSubJobList()
        Pdoc.Generate()
        ' This differs from the preview path only in passing True to PreviewNew and in using the
        ' non-modal Show instead of ShowDialog.
        Dim ePview As New PreviewNew(Pdoc, "Print Sublet Job Requests List", True)
        ePview.Show(Me)
        ePview.Dispose()
        Pdoc.Clear()
        GC.Collect()
        ' Focus goes back to this form after the PreviewNew window is opened.
        Me.Focus()
        Cursor.Current = Cursors.Default
        btnPreview.Enabled = True
        btnExit.Enabled = True
        btnPrint.Enabled = True
        vSJDate18 = Nothing
        vFJDate18 = Nothing
    End Sub
    Private Sub txtVendor_DoubleClick(sender As Object, e As System.EventArgs) Handles txtVendor.DoubleClick
        LookVendorCode()
    End Sub
    Private Sub txtVendor_KeyDown(sender As Object, e As KeyEventArgs) Handles txtVendor.KeyDown
        If e.KeyCode = Keys.F5 Then
            e.Handled = True
            LookVendorCode()
        End If
    End Sub
    Private Sub txtVendor_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles txtVendor.Validating
        ' An empty box skips the lookup, so a blank vendor is allowed and means all vendors. The
        ' name label is cleared in every case.
        Dim stxtVendor19 As String = txtVendor.Text.ToString.ToUpper.Trim
        lblVendor.ResetText()
        If stxtVendor19.ToString.Length > 0 Then
            ' Codes shorter than 20 characters go through SysFunc.FillInSpace with width 20 before
            ' the lookup. PrintSubJobList uses the same form when it filters by vendor.
            If stxtVendor19.ToString.Length < 20 Then
                stxtVendor19 = SysFunc.FillInSpace(stxtVendor19.ToString, 20)
            End If
            If SysVar.TVendorTable.Find("VENDOR:" + SysFunc.PrepareStr(stxtVendor19.ToString), "VENDOR_VENDOR", False, False) = True Then 'look for Vendor ID on file
                lblVendor.Text = DBFOpen.GetStrData(SysVar.TVendorTable, "Name").ToString.Trim
            Else
                ' On a failed lookup the box is cleared and e.Cancel keeps the focus here. The
                ' now-empty box then passes validation on the next try.
                MsgBox("Vendor Code NOT on File.", MsgBoxStyle.Critical, "Vendor Code Validation")
                txtVendor.Clear()
                e.Cancel = True
            End If
        End If
        stxtVendor19 = Nothing
    End Sub
    Private Sub PrintSubJobList()
        Dim nCounter19 As Integer = 0
        Dim sVendName19 As String = ""
        Dim sVendCode19 As String = ""
        Dim sVendAlfa19 As String = ""
        ' Slots 1 to 5 hold hours, sub-total, GST, PST and total. iTotal19 is reset for each
        ' vendor group, while iGrTota19 builds up the whole report.
        Dim iTotal19(5) As Double
        Dim iGrTota19(5) As Double
        sVendCode19 = txtVendor.Text.ToString.Trim
        ' A blank vendor box leaves sVendCode19 empty. Later, that empty value picks the
        ' all-vendors filter and lets the outer loop run through every group.
        If sVendCode19.ToString.Length > 0 Then
            If sVendCode19.ToString.Length < 20 Then
                sVendCode19 = SysFunc.FillInSpace(sVendCode19.ToString, 20)
            End If
        End If
        Dim tHead19 As New C1.C1Preview.RenderTable(Pdoc)
        Dim tbl19 As New C1.C1Preview.RenderTable(Pdoc)
        Pdoc.PageLayout.PageSettings.Landscape = True
        Pdoc.PageLayout.PageSettings.BottomMargin = ".3in"
        Pdoc.PageLayout.PageSettings.TopMargin = ".3in"
        Pdoc.PageLayout.PageSettings.RightMargin = ".3in"
        Pdoc.PageLayout.PageSettings.LeftMargin = ".3in"
        Pdoc.Style.FontName = "Times New Roman"
        ' The shared system values table is moved to its first record before the company name is
        ' read from it for the header.
        SysVar.TSysValueTable.First()
        Pdoc.PageLayout.PageHeader = tHead19
        tHead19.Cols(0).SizingMode = CType(2, C1.C1Preview.TableSizingModeEnum)
        tHead19.Cols(1).SizingMode = CType(2, C1.C1Preview.TableSizingModeEnum)
        tHead19.Cols(2).SizingMode = CType(2, C1.C1Preview.TableSizingModeEnum)
        tHead19.Style.Spacing.Bottom = "2mm"
        tHead19.Cols(0).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Left
        tHead19.Cols(1).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Center
        tHead19.Cols(2).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Right
        'Print the Company Name from Sys Values File
        tHead19.Cells(0, 0).SpanCols = 3
        tHead19.Cells(0, 0).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Center
        tHead19.Cells(0, 0).Text = DBFOpen.GetStrData(SysVar.TSysValueTable, "Company").ToString.Trim
        tHead19.Cells(0, 0).Style.FontSize = 12
        tHead19.Cells(0, 0).Style.FontBold = True
        tHead19.Cells(0, 0).Style.FontUnderline = True
        'Print Date and Page (1 of 5) Format
        tHead19.Cells(1, 0).Text = "Date: " + Format(Now.Date, "MMM dd, yyyy")
        tHead19.Cells(1, 0).Style.FontSize = 10
        tHead19.Cells(1, 0).Style.FontBold = True
        tHead19.Cells(1, 1).Text = "SUBLET JOB REQUEST LIST"
        tHead19.Cells(1, 1).Style.FontSize = 10
        tHead19.Cells(1, 1).Style.FontBold = True
        ' The bracketed tags are filled in by the C1 preview engine when Pdoc.Generate runs. This
        ' gives text such as "Page: 2 of 5".
        tHead19.Cells(1, 2).Text = "Page: [PageNo] of  [PageCount]"
        tHead19.Cells(1, 2).Style.FontSize = 10
        tHead19.Cells(1, 2).Style.FontBold = True
        'PROGRAM SubTitle
        tHead19.Cells(2, 0).SpanCols = 3
        tHead19.Cells(2, 0).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Center
        tHead19.Cells(2, 0).Text = "From Job Date: " + Format(C1DFromDate.Value, "MMM dd, yyyy") + " TO: " + Format(C1DToDate.Value, "MMM dd, yyyy")
        tHead19.Cells(2, 0).Style.FontSize = 10
        tHead19.Cells(2, 0).Style.FontBold = True
        '================================================================================================
        'Print Column Headers - 
        '================================================================================================
        nCounter19 = 0
        ' Row 0 is marked as a page header row group, so the column titles repeat at the top of
        ' each printed page.
        tbl19.RowGroups(0, 1).PageHeader = True
        tbl19.Cells(0, 0).Text = "INVOICE"
        tbl19.Cells(0, 1).Text = "JOB DATE"
        tbl19.Cells(0, 2).Text = "HOURS"
        tbl19.Cells(0, 3).Text = "RATE"
        tbl19.Cells(0, 4).Text = "SUB-TOTAL"
        ' The GST column title comes from SysFunc.GetTaxText using the To date, so the label
        ' follows that date. The PST title comes from the shared SysVar.iPstText.
        tbl19.Cells(0, 5).Text = SysFunc.GetTaxText("GST", CType(C1DToDate.Text, Date).Date).ToString.Trim
        tbl19.Cells(0, 6).Text = SysVar.iPstText.ToString.Trim
        tbl19.Cells(0, 7).Text = "TOTAL"
        tbl19.Cells(0, 8).Text = "VENDOR INVOICE"
        tbl19.Cells(0, 9).Text = "JOB DESCRIPTION"
        tbl19.Rows(0).Style.Font = New Font("TIMES NEW ROMAN", 8, FontStyle.Bold)
        tbl19.Rows(0).Style.TextAlignVert = C1.C1Preview.AlignVertEnum.Center
        tbl19.Rows(0).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Center
        tbl19.Rows(0).Style.BackColor = Color.FromArgb(225, 225, 225)
        tbl19.Cols(0).Width = 0.7
        tbl19.Cols(1).Width = 0.8
        tbl19.Cols(2).Width = 0.8
        tbl19.Cols(3).Width = 0.8
        tbl19.Cols(4).Width = 0.9
        tbl19.Cols(5).Width = 0.8
        tbl19.Cols(6).Width = 0.8
        tbl19.Cols(7).Width = 0.9
        tbl19.Cols(8).Width = 1.0
        tbl19.Cols(9).Width = 2.8
        tbl19.Cols(2).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Right
        tbl19.Cols(3).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Right
        tbl19.Cols(4).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Right
        tbl19.Cols(5).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Right
        tbl19.Cols(6).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Right
        tbl19.Cols(7).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Right
        ' Data rows start at 1 because row 0 holds the column titles. Each vendor group then uses
        ' one heading row, one row per record, a blank spanned row, a totals row and a grey
        ' separator row. So a vendor with two records fills rows 1 to 6, and the next vendor
        ' starts at row 7.
        nCounter19 = 1
        '================================================================================================
        'Initialize Reporting Variables
        '================================================================================================
        Dim I As Integer = 0
        Dim Vendor20 As Boolean = False
        For I = 1 To 5
            iGrTota19(I) = 0
        Next I
        tbl19.Cols(9).Style.WordWrap = True
        '================================================================================================
        'Set Up Parameters to Process Report
        '================================================================================================
        lblMsg.Visible = True
        lblMsg.Text = "Processing Hours List..."
        ' Refresh repaints the label right away, because the report loop runs on the UI thread and
        ' would otherwise hold back the paint.
        lblMsg.Refresh()
        '================================================================================================
        Dim vDate20b As Date = CDate(C1DToDate.Value)
        Dim vDate20a As Date = CDate(C1DFromDate.Value)

        SysVar.TSubLetTable.ActiveIndex = "SUBLET_VENDOR"
        ' The filter is set before First, so the loop below only sees records in the date range,
        ' and only for the chosen vendor when one is given. The lower and upper bounds go through
        ' different SysFunc date formatters.
        If sVendCode19.ToString.Trim.Length > 0 Then
            SysVar.TSubLetTable.SetFilter("VENDOR = " + SysFunc.PrepareStr(sVendCode19.ToString) + " AND " +
                                         "(SUBDATE >= '" + SysFunc.RetDBDateFormat(vDate20a.Date) + "' AND SUBDATE <= '" + SysFunc.RetDBDateFormatTime(vDate20b.Date) + "')", True)
        Else
            SysVar.TSubLetTable.SetFilter("SUBDATE >= '" + SysFunc.RetDBDateFormat(vDate20a.Date) + "' AND SUBDATE <= '" + SysFunc.RetDBDateFormatTime(vDate20b.Date) + "'", True)
        End If
        SysVar.TSubLetTable.ActiveIndex = "SUBLET_VENDOR"
        SysVar.TSubLetTable.First()
        Do While Not SysVar.TSubLetTable.EndOfTable
            For I = 1 To 5
                iTotal19(I) = 0
            Next I
            Vendor20 = False
            sVendAlfa19 = DBFOpen.GetStrData(SysVar.TSubLetTable, "Vendor").ToString
            ' The inner loop takes only neighbouring records with the same Vendor value as one
            ' group. Grouping therefore depends on the SUBLET_VENDOR index order. A vendor
            ' appearing again after a different one would start a new group with its own heading
            ' and totals.
            Do While DBFOpen.GetStrData(SysVar.TSubLetTable, "Vendor").ToString = sVendAlfa19.ToString And SysVar.TSubLetTable.EndOfTable = False
                If Vendor20 = False Then
                    Vendor20 = True
                    lblMsg.Text = "Processing Vendor: " + sVendAlfa19.ToString.Trim
                    lblMsg.Refresh()
                    'Get Vendor Name from File
                    tbl19.Cells(nCounter19, 0).SpanCols = 10
                    sVendName19 = ""
                    If SysVar.TVendorTable.Find("VENDOR:" + SysFunc.PrepareStr(sVendAlfa19.ToString), "VENDOR_VENDOR", False, False) = True Then  'look for Vendor ID on file
                        sVendName19 = DBFOpen.GetStrData(SysVar.TVendorTable, "Name").ToString.Trim + "  " + sVendAlfa19.ToString.Trim
                    End If
                    tbl19.Cells(nCounter19, 0).Text = sVendName19.ToString.Trim
                    tbl19.Rows(nCounter19).Style.Font = New Font("TIMES NEW ROMAN", 9, FontStyle.Bold)
                    tbl19.Rows(nCounter19).Style.BackColor = Color.FromArgb(225, 225, 225)
                    nCounter19 = nCounter19 + 1
                End If
                ' The invoice number is read as a 64-bit integer and shown as plain digits, with
                ' no grouping.
                tbl19.Cells(nCounter19, 0).Text = CStr(DBFOpen.GetInt64Data(SysVar.TSubLetTable, "INVOICE"))
                ' A null job date prints as a blank cell instead of being formatted.
                If SysVar.TSubLetTable.Get("SubDate").IsNull Then
                    tbl19.Cells(nCounter19, 1).Text = " "
                Else
                    tbl19.Cells(nCounter19, 1).Text = Format(SysVar.TSubLetTable.Get("SubDate").Value, "MMM dd, yyyy")
                End If
                ' Numbers show two decimals and thousands separators, so 1234.5 hours prints as
                ' 1,234.50. The money columns add a leading dollar sign.
                tbl19.Cells(nCounter19, 2).Text = Format(DBFOpen.GetDoubleData(SysVar.TSubLetTable, "Hours"), "###,###,##0.00")
                tbl19.Cells(nCounter19, 3).Text = Format(DBFOpen.GetDoubleData(SysVar.TSubLetTable, "PerHour"), "$###,###,##0.00")
                tbl19.Cells(nCounter19, 4).Text = Format(DBFOpen.GetDoubleData(SysVar.TSubLetTable, "SubTotal"), "$###,###,##0.00")
                tbl19.Cells(nCounter19, 5).Text = Format(DBFOpen.GetDoubleData(SysVar.TSubLetTable, "GST"), "$###,###,##0.00")
                tbl19.Cells(nCounter19, 6).Text = Format(DBFOpen.GetDoubleData(SysVar.TSubLetTable, "PST"), "$###,###,##0.00")
                tbl19.Cells(nCounter19, 7).Text = Format(DBFOpen.GetDoubleData(SysVar.TSubLetTable, "Total"), "$###,###,##0.00")
                tbl19.Cells(nCounter19, 8).Text = DBFOpen.GetStrData(SysVar.TSubLetTable, "VendorInv").ToString.Trim
                tbl19.Cells(nCounter19, 9).Text = DBFOpen.GetStrData(SysVar.TSubLetTable, "JobDesc").ToString.Trim
                iTotal19(1) = iTotal19(1) + DBFOpen.GetDoubleData(SysVar.TSubLetTable, "Hours")
                iTotal19(2) = iTotal19(2) + DBFOpen.GetDoubleData(SysVar.TSubLetTable, "SubTotal")
                iTotal19(3) = iTotal19(3) + DBFOpen.GetDoubleData(SysVar.TSubLetTable, "GST")
                iTotal19(4) = iTotal19(4) + DBFOpen.GetDoubleData(SysVar.TSubLetTable, "PST")
                iTotal19(5) = iTotal19(5) + DBFOpen.GetDoubleData(SysVar.TSubLetTable, "Total")
                For I = 1 To 5
                    ' The group totals are rounded to cents after each record, so small floating
                    ' errors do not pile up. For example, 1.25 plus 2.5 hours stays 3.75.
                    iTotal19(I) = Math.Round(iTotal19(I), 2)
                Next
                tbl19.Rows(nCounter19).Style.Font = New Font("TIMES NEW ROMAN", 8, FontStyle.Regular)
                nCounter19 = nCounter19 + 1
                ' Moving to the next record here is what moves both loops forward. When the table
                ' ends, the inner loop stops and then the outer loop stops too.
                SysVar.TSubLetTable.Next()
            Loop
            If Vendor20 = True Then
                ' A blank row spanning all columns separates the detail rows from the vendor
                ' totals. The totals label then spans the invoice and date columns.
                tbl19.Cells(nCounter19, 0).SpanCols = 10
                nCounter19 = nCounter19 + 1
                'PRINT VENDOR TOTALS AND INCREMENT REPORT TOTALS
                tbl19.Cells(nCounter19, 0).SpanCols = 2
                tbl19.Cells(nCounter19, 0).Text = " VENDOR TOTALS:"
                tbl19.Cells(nCounter19, 2).Text = Format(iTotal19(1), "###,###,##0.00")
                tbl19.Cells(nCounter19, 4).Text = Format(iTotal19(2), "$###,###,##0.00")
                tbl19.Cells(nCounter19, 5).Text = Format(iTotal19(3), "$###,###,##0.00")
                tbl19.Cells(nCounter19, 6).Text = Format(iTotal19(4), "$###,###,##0.00")
                tbl19.Cells(nCounter19, 7).Text = Format(iTotal19(5), "$###,###,##0.00")
                tbl19.Rows(nCounter19).Style.Font = New Font("TIMES NEW ROMAN", 8, FontStyle.Bold)
                nCounter19 = nCounter19 + 1
                For I = 1 To 5
                    ' The grand totals add up the vendor totals, which are already rounded, and
                    ' are rounded again each time.
                    iGrTota19(I) = iGrTota19(I) + iTotal19(I)
                    iGrTota19(I) = Math.Round(iGrTota19(I), 2)
                Next
                ' Only the style of this row is set, so it shows as an empty grey band between
                ' vendor groups.
                tbl19.Rows(nCounter19).Style.BackColor = Color.FromArgb(225, 225, 225)
                nCounter19 = nCounter19 + 1
                Vendor20 = False
            End If
            ' When a vendor was entered, the filter already limits the records to that code, so
            ' the outer loop stops after its one group.
            If sVendCode19.ToString.Trim.Length > 0 Then
                Exit Do
            End If
        Loop
        ' The grand totals always print. With no matching records, the table holds the title row,
        ' a blank spanned row and a totals row of zeros.
        tbl19.Cells(nCounter19, 0).SpanCols = 10
        nCounter19 = nCounter19 + 1
        'PRINT GRAND TOTALS AND INCREMENT REPORT TOTALS
        tbl19.Cells(nCounter19, 0).SpanCols = 2
        tbl19.Cells(nCounter19, 0).Text = " GRAND TOTALS:"
        tbl19.Cells(nCounter19, 2).Text = Format(iGrTota19(1), "###,###,##0.00")
        tbl19.Cells(nCounter19, 4).Text = Format(iGrTota19(2), "$###,###,##0.00")
        tbl19.Cells(nCounter19, 5).Text = Format(iGrTota19(3), "$###,###,##0.00")
        tbl19.Cells(nCounter19, 6).Text = Format(iGrTota19(4), "$###,###,##0.00")
        tbl19.Cells(nCounter19, 7).Text = Format(iGrTota19(5), "$###,###,##0.00")
        tbl19.Rows(nCounter19).Style.Font = New Font("TIMES NEW ROMAN", 8, FontStyle.Bold)
        ' The table-wide font size, padding and 1pt black borders and grid lines are set after all
        ' rows exist.
        tbl19.CellStyle.FontSize = 9
        tbl19.CellStyle.Padding.All = "1mm"
        tbl19.Style.Borders.All = New C1.C1Preview.LineDef("1pt", Color.Black)
        tbl19.Style.GridLines.All = New C1.C1Preview.LineDef("1pt", Color.Black)
        tbl19.Style.GridLines.Horz = New C1.C1Preview.LineDef("1pt", Color.Black)
        tbl19.Style.GridLines.Vert = New C1.C1Preview.LineDef("1pt", Color.Black)
        ' The table becomes the only content added to the body. The page header set earlier shows
        ' on every page.
        Pdoc.Body.Children.Add(tbl19)
        tbl19 = Nothing
        tHead19 = Nothing
        nCounter19 = Nothing
        sVendName19 = Nothing
        sVendCode19 = Nothing
        sVendAlfa19 = Nothing
        iTotal19 = Nothing
        iGrTota19 = Nothing
        vDate20b = Nothing
        vDate20a = Nothing
        I = Nothing
        Vendor20 = Nothing
        lblMsg.Visible = False
        ' The filter is removed and the shared table is moved back to its first record, so other
        ' code using SysVar.TSubLetTable does not see this report's filter.
        SysVar.TSubLetTable.ResetFilter()
        SysVar.TSubLetTable.First()
        GC.Collect()
    End Sub

End Class
