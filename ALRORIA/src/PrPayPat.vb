' Builds a landscape payables report for an invoice-date range, grouped by payable type, into the
' form-level Pdoc, then hands it to PreviewNew. Load sets the date range and fills the type combo
' from TAPTypeTable. Each button checks the dates, disables the buttons, calls PrintPayTypeList to
' fill Pdoc, calls Generate, opens PreviewNew, and then clears Pdoc so the next run starts empty.
' PrintPayTypeList filters TPayableTable by date and by an optional type code. It writes a header,
' detail rows and a subtotal for each type, then a grand total, and finally removes the filter.
' Pdoc is disposed when the form closes.
Imports C1.C1Preview
Public Class PrPayPAT

    ''' <summary>
    ''' Fills the combo with its column titles, a blank choice, and then one row per type in
    ''' APTYPE_APCODE index order, reading from the first record until EndOfTable.
    ''' </summary>
    Private Sub LoadApCode()
        Me.C1CApCode.AddItemTitles("CODE;PAYABLES TYPE")
        ' The blank choice trims to an empty code, which PrintPayTypeList reads as all types. Its
        ' 20-space width matches the width passed to FillInSpace for a chosen code.
        Me.C1CApCode.AddItem(Space(20) & ";" & Space(35))
        TAPTypeTable.ActiveIndex = "APTYPE_APCODE"
        TAPTypeTable.First()
        While Not TAPTypeTable.EndOfTable
            Me.C1CApCode.AddItem(GetStrData(TAPTypeTable, "ApCode").ToString & ";" & GetStrData(TAPTypeTable, "Descript").ToString)
            TAPTypeTable.Next()
        End While
    End Sub

    Private Sub PrPayPAT_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Pdoc is shared by every report run on this form, so it is released only here and not
        ' after each preview.
        Pdoc.Dispose()
        GC.Collect()
    End Sub

    Private Sub PrPayPAT_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Enter is swallowed and resent as Tab, so pressing Enter moves focus to the next control
        ' instead of acting as an accept key.
        If e.KeyCode = Keys.Return Then
            e.Handled = True
            SendKeys.Send("{Tab}")
        End If
    End Sub

    Private Sub PrPayPAT_Load(sender As System.Object, e As System.EventArgs) Handles Me.Load
        ToolTip.SetToolTip(Me.btnExit, "Close and Exit Print Payable List by Payable Type")
        ToolTip.SetToolTip(Me.btnPrint, "Print Payables List by Payable Type directly to Printer")
        ToolTip.SetToolTip(Me.btnPreview, "Preview Payables List by Payable Type")
        ToolTip.SetToolTip(Me.C1DFromDate, "Print From Payable Invoice Date")
        ToolTip.SetToolTip(Me.C1DToDate, "Print To Payable Invoice Date")
        ToolTip.SetToolTip(Me.C1CApCode, "Select Payabale type to print or leave blank for all")
        ' Default range runs from 30 days before today up to today, both as date-only values.
        Me.C1DFromDate.Value = DateAdd(DateInterval.Day, -30, Now.Date)
        Me.C1DToDate.Value = Now.Date
        Call LoadApCode()
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub btnExit_Click(sender As System.Object, e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    Private Sub btnPreview_Click(sender As System.Object, e As System.EventArgs) Handles btnPreview.Click
        If Me.C1DToDate.ValueIsDbNull Then
            MsgBox("Error in To Payables Invoice Date!", MsgBoxStyle.OkOnly, "TO Payable Invoice Date Validation")
            Exit Sub
        End If
        If Me.C1DFromDate.ValueIsDbNull Then
            MsgBox("Error in From Payable Invoice Date!", MsgBoxStyle.OkOnly, "From Payable Invoice Date Validation")
            Exit Sub
        End If
        Dim useFromDate As Date = CDate(Me.C1DFromDate.Value)
        Dim useToDate As Date = CDate(Me.C1DToDate.Value)
        ' Only the date parts are compared, so equal From and To dates pass and report a single
        ' day.
        If useFromDate.Date > useToDate.Date Then
            MsgBox("Error in Payable Invoice Date Range!", MsgBoxStyle.OkOnly, "Payable Invoice Date Range Validation")
            Exit Sub
        End If

        Cursor.Current = Cursors.WaitCursor
        ' The buttons stay disabled while Pdoc is being filled and previewed, so a second click
        ' cannot start another build on the same document.
        Me.btnPreview.Enabled = False
        Me.btnExit.Enabled = False
        Me.btnPrint.Enabled = False

        Call PrintPayTypeList()

        ' Generate lays out the pages after the body is filled, which is when the [PageNo] and
        ' [PageCount] tags in the page header get their values.
        Pdoc.Generate()

        Dim frm As New PreviewNew(Pdoc, "Print Payables by Payable Type", False)
        ' ShowDialog blocks until the preview closes, so Pdoc is cleared only after the user has
        ' finished with it.
        frm.ShowDialog(Me)
        frm.Dispose()
        ' Clear removes the table that PrintPayTypeList added to Body.Children; without it, the
        ' next run would add a second table after the first.
        Pdoc.Clear()

        GC.Collect()

        Me.btnPreview.Enabled = True
        Me.btnExit.Enabled = True
        Me.btnPrint.Enabled = True
        useFromDate = Nothing
        useToDate = Nothing

        Cursor.Current = Cursors.Default

    End Sub
    ''' <summary>
    ''' Runs the same checks and build as the preview path, but passes True to PreviewNew and opens
    ''' it with Show.
    ''' </summary>
    Private Sub btnPrint_Click(sender As System.Object, e As System.EventArgs) Handles btnPrint.Click
        If Me.C1DToDate.ValueIsDbNull Then
            MsgBox("Error in To Payable Invoice Date!", MsgBoxStyle.OkOnly, "TO Payable Invoice Date Validation")
            Exit Sub
        End If
        If Me.C1DFromDate.ValueIsDbNull Then
            MsgBox("Error in From Payable Invoice Date!", MsgBoxStyle.OkOnly, "From Payable Invoice Date Validation")
            Exit Sub
        End If
        Dim useFromDate As Date = CDate(Me.C1DFromDate.Value)
        Dim useToDate As Date = CDate(Me.C1DToDate.Value)
        If useFromDate.Date > useToDate.Date Then
            MsgBox("Error in Payable Invoice Date Range!", MsgBoxStyle.OkOnly, "Payable Invoice Date Range Validation")
            Exit Sub
        End If

        Cursor.Current = Cursors.WaitCursor
        Me.btnPreview.Enabled = False
        Me.btnExit.Enabled = False
        Me.btnPrint.Enabled = False

        Cursor.Current = Cursors.WaitCursor

        Call PrintPayTypeList()

        Pdoc.Generate()

        Dim frm As New PreviewNew(Pdoc, "Print Payables by Payable Type", True)
        ' Show returns without waiting, unlike ShowDialog in the preview path, so the Dispose and
        ' Clear below run as soon as the window opens.
        frm.Show(Me)
        frm.Dispose()
        Pdoc.Clear()

        GC.Collect()

        Me.Focus()
        Cursor.Current = Cursors.Default
        Me.btnPreview.Enabled = True
        Me.btnExit.Enabled = True
        Me.btnPrint.Enabled = True
        useFromDate = Nothing
        useToDate = Nothing
    End Sub
    ''' <summary>
    ''' Index 0 of both amount arrays is unused. Slots 1 to 5 hold Amount, Gst, Pst, Total and
    ''' Outstand, in the same order as report columns 3 to 7.
    ''' </summary>
    Private Sub PrintPayTypeList()
        Dim i As Integer = 0
        Dim PayableTypeDes As String = ""
        Dim PayableCode As String = ""
        Dim _ApcodePrev As String = ""
        Dim PayableAmounts(5) As Double
        Dim TotalPayableAmounts(5) As Double

        PayableCode = C1CApCode.Text.ToString
        PayableCode = PayableCode.ToString.Trim
        ' A nonblank code shorter than 20 characters is padded to 20 before it goes into the
        ' APCODE filter. For example, "RENT" gains 16 trailing spaces; a code of 20 or more
        ' characters is used as is.
        If PayableCode.ToString.Length > 0 And PayableCode.ToString.Length < 20 Then
            PayableCode = FillInSpace(PayableCode.ToString, 20)
        End If

        ' R1 becomes the page header with three columns; R3 is the body table with nine columns.
        Dim R1 As New RenderTable(Pdoc)
        Dim R3 As New RenderTable(Pdoc)

        Pdoc.PageLayout.PageSettings.Landscape = True
        Pdoc.PageLayout.PageSettings.BottomMargin = ".3in"
        Pdoc.PageLayout.PageSettings.TopMargin = ".3in"
        Pdoc.PageLayout.PageSettings.RightMargin = ".3in"
        Pdoc.PageLayout.PageSettings.LeftMargin = ".3in"
        Pdoc.Style.FontName = "Times New Roman"

        ' Moves to the first system-values record so its Company field can be read for the title.
        TSysValueTable.First()
        ' global header
        Pdoc.PageLayout.PageHeader = R1
        R1.Cols(0).SizingMode = TableSizingModeEnum.Proportional
        R1.Cols(1).SizingMode = TableSizingModeEnum.Proportional
        R1.Cols(2).SizingMode = TableSizingModeEnum.Proportional

        R1.Style.Spacing.Bottom = "2mm"
        R1.Cols(0).Style.TextAlignHorz = AlignHorzEnum.Left
        R1.Cols(1).Style.TextAlignHorz = AlignHorzEnum.Center
        R1.Cols(2).Style.TextAlignHorz = AlignHorzEnum.Right

        ' The title row spans all three header columns and is centred, overriding the left
        ' alignment of column 0.
        R1.Cells(0, 0).SpanCols = 3
        R1.Cells(0, 0).Style.TextAlignHorz = AlignHorzEnum.Center
        R1.Cells(0, 0).Text = GetStrData(TSysValueTable, "Company").ToString.Trim
        R1.Cells(0, 0).Style.FontSize = 12
        R1.Cells(0, 0).Style.FontBold = True
        R1.Cells(0, 0).Style.FontUnderline = True


        R1.Cells(1, 0).Text = ("Date: " & Format(Now.Date, "MMM dd, yyyy"))
        R1.Cells(1, 0).Style.FontSize = 10
        R1.Cells(1, 0).Style.FontBold = True
        R1.Cells(1, 1).Text = "PAYABLES LIST BY PAYABLES TYPE"
        R1.Cells(1, 1).Style.FontSize = 10
        R1.Cells(1, 1).Style.FontBold = True
        R1.Cells(1, 2).Text = "Page: [PageNo] of  [PageCount]"
        R1.Cells(1, 2).Style.FontSize = 10
        R1.Cells(1, 2).Style.FontBold = True

        R1.Cells(2, 0).SpanCols = 3
        R1.Cells(2, 0).Style.TextAlignHorz = AlignHorzEnum.Center
        R1.Cells(2, 0).Text = "From Payables Invoice Date: " & Format(C1DFromDate.Value, "MMM dd, yyyy") & " TO: " & Format(C1DToDate.Value, "MMM dd, yyyy")
        R1.Cells(2, 0).Style.FontSize = 10
        R1.Cells(2, 0).Style.FontBold = True


        i = 0   ' start row
        ' Row 0 is marked as a page-header row group, so the column titles repeat at the top of
        ' every page of R3.
        R3.RowGroups(0, 1).PageHeader = True
        R3.Cols(0).Width = 0.9
        R3.Cols(1).Width = 1.1
        R3.Cols(2).Width = 2.4
        R3.Cols(3).Width = 1.0
        R3.Cols(4).Width = 0.9
        R3.Cols(5).Width = 0.9
        R3.Cols(6).Width = 1.0
        R3.Cols(7).Width = 1.0
        R3.Cols(8).Width = 1.4

        R3.Rows(0).Style.Font = New System.Drawing.Font("TIMES NEW ROMAN", 9, FontStyle.Bold)
        R3.Rows(0).Style.TextAlignVert = AlignVertEnum.Center
        R3.Rows(0).Style.TextAlignHorz = AlignHorzEnum.Center
        R3.Rows(0).Style.BackColor = System.Drawing.Color.FromArgb(225, 225, 225) ' Gray
        R3.Cells(0, 0).Text = "INV. DATE"
        R3.Cells(0, 1).Text = "INVOICE"
        R3.Cells(0, 2).Text = "DESCRIPTION"
        R3.Cells(0, 3).Text = "AMOUNT"
        ' The GST caption comes from GetTaxText for the To date, read through the control's Text
        ' rather than its Value.
        R3.Cells(0, 4).Text = GetTaxText("GST", CDate(Me.C1DToDate.Text).Date).ToString.Trim
        R3.Cells(0, 5).Text = iPstText.ToString.Trim
        R3.Cells(0, 6).Text = "TOTAL"
        R3.Cells(0, 7).Text = "BALANCE"
        R3.Cells(0, 8).Text = "VENDOR"
        R3.Cols(3).Style.TextAlignHorz = AlignHorzEnum.Right
        R3.Cols(4).Style.TextAlignHorz = AlignHorzEnum.Right
        R3.Cols(5).Style.TextAlignHorz = AlignHorzEnum.Right
        R3.Cols(6).Style.TextAlignHorz = AlignHorzEnum.Right
        R3.Cols(7).Style.TextAlignHorz = AlignHorzEnum.Right
        ' Detail rows start at row 1, just below the title row; i always points at the next free
        ' row of R3.
        i = 1

        Dim useToDate As Date
        Dim useFromDate As Date
        Dim cnt As Long = 0
        Dim FirstPass As Boolean = True

        For cnt = 1 To 5
            TotalPayableAmounts(cnt) = 0.0
        Next

        lblMsg.Visible = True
        lblMsg.Text = "Processing Payables Invoice List..."
        lblMsg.Refresh()
        useToDate = CDate(Me.C1DToDate.Value)
        useFromDate = CDate(Me.C1DFromDate.Value)

        ' The PAYABLE_APCODE index decides the order in which rows are read, and the grouping
        ' below relies on that order. Rows of one code that are not next to each other would come
        ' out as separate groups.
        TPayableTable.ActiveIndex = "PAYABLE_APCODE"
        If PayableCode.ToString.Trim.Length > 0 Then
            ' When a code is chosen, the date range and the code are combined in one filter. With
            ' no code, only the date bounds apply, and they use different date-format helpers for
            ' the From and To ends.
            TPayableTable.SetFilter("(INVDATE >= '" & RetDBDateFormat(useFromDate.Date) & "' AND INVDATE <= '" & RetDBDateFormatTime(useToDate.Date) & "') AND APCODE = " & _
                                    PrepareStr(PayableCode.ToString), True)
        Else
            TPayableTable.SetFilter("INVDATE >= '" & RetDBDateFormat(useFromDate.Date) & "' AND INVDATE <= '" & RetDBDateFormatTime(useToDate.Date) & "'", True)
        End If
        TPayableTable.First()
        ' Each pass of this loop handles one run of rows that share an ApCode, and it zeroes the
        ' subtotals first.
        While Not TPayableTable.EndOfTable
            For cnt = 1 To 5
                PayableAmounts(cnt) = 0.0
            Next
            ' FirstPass set to False means this group's header row has not been written yet.
            FirstPass = False
            _ApcodePrev = GetStrData(TPayableTable, "ApCode").ToString
            ' The inner loop stops when the code changes or the table ends; the row that breaks
            ' the loop is left for the next outer pass.
            While GetStrData(TPayableTable, "ApCode").ToString = _ApcodePrev.ToString And Not TPayableTable.EndOfTable
                ' Writes the group header once per group. It spans all nine columns and shows the
                ' code and description found in TAPTypeTable; if no match is found, the header
                ' stays blank.
                If Not FirstPass Then
                    FirstPass = True
                    lblMsg.Text = "Processing Payable Type: " & _ApcodePrev.ToString.Trim
                    lblMsg.Refresh()
                    R3.Cells(i, 0).SpanCols = 9
                    PayableTypeDes = ""
                    If TAPTypeTable.Find("APCODE:" & PrepareStr(_ApcodePrev.ToString), "APTYPE_APCODE", False, False) Then
                        PayableTypeDes = GetStrData(TAPTypeTable, "ApCode").ToString.Trim & "  " & GetStrData(TAPTypeTable, "Descript").ToString.Trim
                    End If

                    R3.Cells(i, 0).Text = PayableTypeDes.ToString
                    R3.Rows(i).Style.Font = New System.Drawing.Font("TIMES NEW ROMAN", 9, FontStyle.Bold)
                    R3.Rows(i).Style.BackColor = System.Drawing.Color.FromArgb(225, 225, 225) ' Gray
                    i = i + 1
                End If
                ' A missing invoice date prints as a single space, so the cell is not left without
                ' text.
                If TPayableTable.Get("InvDate").IsNull Then
                    R3.Cells(i, 0).Text = " "
                Else
                    R3.Cells(i, 0).Text = Format(TPayableTable.Get("InvDate").Value, "MMM dd, yyyy")
                End If

                R3.Cells(i, 1).Text = GetStrData(TPayableTable, "InvoiceNum").ToString.Trim
                R3.Cells(i, 2).Text = GetStrData(TPayableTable, "Descript").ToString.Trim
                R3.Cells(i, 3).Text = Format(GetDoubleData(TPayableTable, "Amount"), "$###,###,##0.00")
                R3.Cells(i, 4).Text = Format(GetDoubleData(TPayableTable, "Gst"), "$###,###,##0.00")
                R3.Cells(i, 5).Text = Format(GetDoubleData(TPayableTable, "Pst"), "$###,###,##0.00")
                R3.Cells(i, 6).Text = Format(GetDoubleData(TPayableTable, "Total"), "$###,###,##0.00")
                R3.Cells(i, 7).Text = Format(GetDoubleData(TPayableTable, "Outstand"), "$###,###,##0.00")
                R3.Cells(i, 8).Text = GetStrData(TPayableTable, "Vendor").ToString.Trim
                ' Each sum is rounded to two decimals after every addition, which keeps float
                ' error from building up. For example, 0.10 plus 0.20 would give
                ' 0.30000000000000004, and rounding brings it back to 0.30.
                PayableAmounts(1) = PayableAmounts(1) + GetDoubleData(TPayableTable, "Amount")
                PayableAmounts(2) = PayableAmounts(2) + GetDoubleData(TPayableTable, "Gst")
                PayableAmounts(3) = PayableAmounts(3) + GetDoubleData(TPayableTable, "Pst")
                PayableAmounts(4) = PayableAmounts(4) + GetDoubleData(TPayableTable, "Total")
                PayableAmounts(5) = PayableAmounts(5) + GetDoubleData(TPayableTable, "OutSTand")
                For cnt = 1 To 5
                    PayableAmounts(cnt) = Math.Round(PayableAmounts(cnt), 2)
                Next cnt
                R3.Rows(i).Style.Font = New System.Drawing.Font("TIMES NEW ROMAN", 9, FontStyle.Regular)
                i = i + 1
                TPayableTable.Next()

            End While
            ' FirstPass is True here whenever the inner loop handled at least one row, which is
            ' always the case while the outer loop is running.
            If FirstPass = True Then
                ' A blank full-width row separates the details from the subtotal, whose label
                ' spans columns 0 to 2.
                R3.Cells(i, 0).SpanCols = 9
                i = i + 1
                R3.Cells(i, 0).SpanCols = 3
                R3.Cells(i, 0).Text = _ApcodePrev.ToString.Trim & "  " & "TOTALS:"
                R3.Cells(i, 3).Text = Format(PayableAmounts(1), "$###,###,##0.00")
                R3.Cells(i, 4).Text = Format(PayableAmounts(2), "$###,###,##0.00")
                R3.Cells(i, 5).Text = Format(PayableAmounts(3), "$###,###,##0.00")
                R3.Cells(i, 6).Text = Format(PayableAmounts(4), "$###,###,##0.00")
                R3.Cells(i, 7).Text = Format(PayableAmounts(5), "$###,###,##0.00")

                R3.Rows(i).Style.Font = New System.Drawing.Font("TIMES NEW ROMAN", 9, FontStyle.Bold)
                i = i + 1
                ' Each group's rounded subtotals are added into the grand totals, which are
                ' rounded again after each addition.
                For cnt = 1 To 5
                    TotalPayableAmounts(cnt) = TotalPayableAmounts(cnt) + PayableAmounts(cnt)
                    TotalPayableAmounts(cnt) = Math.Round(TotalPayableAmounts(cnt), 2)
                Next cnt

                ' A grey blank row ends the group. Resetting FirstPass lets the next group write
                ' its own header.
                R3.Rows(i).Style.BackColor = System.Drawing.Color.FromArgb(225, 225, 225) ' Gray
                i = i + 1
                FirstPass = False
            End If
        End While
        ' A blank row comes before the grand totals. Their label spans only two columns, which
        ' leaves column 2 empty.
        R3.Cells(i, 0).SpanCols = 9
        i = i + 1

        R3.Cells(i, 0).SpanCols = 2
        R3.Cells(i, 0).Text = " GRAND TOTALS:"
        R3.Cells(i, 3).Text = Format(TotalPayableAmounts(1), "$###,###,##0.00")
        R3.Cells(i, 4).Text = Format(TotalPayableAmounts(2), "$###,###,##0.00")
        R3.Cells(i, 5).Text = Format(TotalPayableAmounts(3), "$###,###,##0.00")
        R3.Cells(i, 6).Text = Format(TotalPayableAmounts(4), "$###,###,##0.00")
        R3.Cells(i, 7).Text = Format(TotalPayableAmounts(5), "$###,###,##0.00")
        R3.Rows(i).Style.Font = New System.Drawing.Font("TIMES NEW ROMAN", 9, FontStyle.Bold)
        i = i + 1
        ' data
        R3.CellStyle.FontSize = 9
        R3.CellStyle.Padding.All = "1mm"
        R3.Style.Borders.All = New LineDef("1pt", Color.Black)
        R3.Style.GridLines.All = New LineDef("1pt", Color.Black)
        R3.Style.GridLines.Horz = New LineDef("1pt", Color.Black)
        R3.Style.GridLines.Vert = New LineDef("1pt", Color.Black)
        ' The body holds only R3; the caller's Pdoc.Clear removes it again after each run.
        Pdoc.Body.Children.Add(R3)

        R3 = Nothing
        R1 = Nothing
        i = 0
        PayableTypeDes = Nothing
        PayableCode = Nothing
        _ApcodePrev = Nothing
        PayableAmounts = Nothing
        TotalPayableAmounts = Nothing
        useToDate = Nothing
        useFromDate = Nothing
        cnt = 0
        FirstPass = False
        lblMsg.Visible = False
        ' Removing the filter and returning to the first row leaves TPayableTable unfiltered for
        ' any later code that reads it.
        TPayableTable.ResetFilter()
        TPayableTable.First()
        GC.Collect()

    End Sub
End Class
