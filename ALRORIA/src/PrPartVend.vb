' Builds a landscape report of inventory receipts for a chosen receive-date range and an optional
' vendor code, grouped by vendor and then by part, with part, vendor and grand totals, and either
' previews it or sends it to the printer. Both buttons check the dates, call PrintVendPurchList to
' fill the shared Pdoc, call Generate, pass Pdoc to PreviewNew and then Clear it, so each run
' starts from an empty document. Vendor codes are typed or chosen through the LookVend lookup,
' which hands its result back through the shared iStrData. The report reads TInAdjTable, filtered
' and ordered by its INADJ_VENDPV index, and depends on rows of the same vendor and part arriving
' next to each other.
Imports System.ComponentModel
Imports C1.Win.C1Input
Imports C1.C1Preview
Imports System.Windows
Public Class PrPartVend
    ''' <summary>
    ''' iStrData is reset to a single space before the lookup opens, and the current box text is
    ''' passed in as the starting point. The box takes whatever iStrData holds only when the dialog
    ''' returns OK, so Cancel leaves the typed code untouched.
    ''' </summary>
    Private Sub LookVendor()
        iStrData = " "                                          'Vendor Code
        Dim pForm As LookVend = New LookVend(txtVendor.Text.ToString)
        If pForm.ShowDialog = Windows.Forms.DialogResult.OK Then
            txtVendor.Text = iStrData.ToString
        End If
        pForm.Dispose()                                   'Unload Look up and Release Memory
    End Sub
    ''' <summary>
    ''' Pdoc is disposed here, so no report can be built on this form once it starts closing.
    ''' </summary>
    Private Sub PrPartVend_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Pdoc.Dispose()
        GC.Collect()
    End Sub
    ''' <summary>
    ''' Enter is turned into a Tab keystroke so the user moves field to field with Enter; marking it
    ''' handled stops the default beep.
    ''' </summary>
    Private Sub PrPartVend_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Windows.Forms.Keys.Enter Then
            e.Handled = True                                'Supress Beep
            SendKeys.Send("{Tab}")                          ' Tab to Foucs 
        End If
    End Sub
    Private Sub PrPartVend_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        '--------------------------------------------------------------
        ToolTip.SetToolTip(btnExit, "Close and Exit Print Inventory Purchased from a Vendor")
        ToolTip.SetToolTip(btnPrint, "Print Inventory Purchased from a Vendor List directly to Printer")
        ToolTip.SetToolTip(btnPreview, "Preview Inventory Purchased from a Vendor List")
        ToolTip.SetToolTip(C1DFromDate, "Print From Purchased / Received Date")
        ToolTip.SetToolTip(C1DToDate, "Print To Purchased / Received Date")
        ToolTip.SetToolTip(txtVendor, "Enter Vendor Code or leave blank for all - Press F5 or Double Click to Search / Browse Vendor File")
        txtVendor.Clear()
        ' The range opens as the last thirty days up to today, with no vendor, which means all
        ' vendors.
        C1DFromDate.Value = DateAdd(DateInterval.Day, -30, Now.Date)
        C1DToDate.Value = Now.Date
        Windows.Forms.Cursor.Current = Cursors.Default
    End Sub
    Private Sub btnExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()                                          'Exit Reports
    End Sub
    Private Sub btnPreview_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPreview.Click
        ' To is checked before From, and each click shows at most one message. The range test
        ' compares only the Date parts, so time of day on the picker values cannot make equal days
        ' fail.
        If C1DToDate.ValueIsDbNull Then
            MsgBox("Error in To Purchased / Received Date!", MsgBoxStyle.OkOnly, "TO Purchased / Received Date Validation")
        ElseIf C1DFromDate.ValueIsDbNull Then
            MsgBox("Error in From Purchased / Received Date!", MsgBoxStyle.OkOnly, "From Purchased / Received Date Validation")
        Else
            Dim fdate As DateTime = C1DFromDate.Value
            Dim Todate As DateTime = C1DToDate.Value

            If fdate.Date > Todate.Date Then
                MsgBox("Error in Purchased / Received Date Range!", MsgBoxStyle.OkOnly, "Purchased / Received Date Range Validation")
            Else
                ' The buttons stay disabled while Pdoc is being filled and shown, so a second
                ' click cannot start another build into the same document.
                Cursor.Current = Cursors.WaitCursor
                btnPreview.Enabled = False                      'Disable Preview Button
                btnExit.Enabled = False                         'Disable Exit Button
                btnPrint.Enabled = False                        'Disable Print Button 
                '-----------------------------------------------------------------------------------------
                PrintVendPurchList()                            'Setup Report
                ' Generate must follow PrintVendPurchList, because the body table is only added to
                ' Pdoc at the end of that method.
                Pdoc.Generate()                                 'Generated Report
                Dim myPreview As New PreviewNew(Pdoc, "Print Parts Purchased from Vendor", False)
                myPreview.ShowDialog(Me)                        'Show Report on Screen
                myPreview.Dispose()                             'Release Memory Used                
                ' Clearing Pdoc after the preview closes keeps the next run from adding a second
                ' report table to the old body.
                Pdoc.Clear()
                GC.Collect()
                '-----------------------------------------------------------------------------------------
                btnPreview.Enabled = True                       'Enable Preview Button
                btnExit.Enabled = True                          'Enable Exit Button
                btnPrint.Enabled = True                         'Enable Print Button 
                fdate = Nothing
                Todate = Nothing
                Cursor.Current = Cursors.Default                'Set Cursor Back Arrow
            End If
        End If
    End Sub
    Private Sub btnPrint_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        If C1DToDate.ValueIsDbNull Then
            MsgBox("Error in To Purchased / Received Date!", MsgBoxStyle.OkOnly, "TO Purchased / Received Date Validation")
        ElseIf C1DFromDate.ValueIsDbNull Then
            MsgBox("Error in From Purchased / Received Date!", MsgBoxStyle.OkOnly, "From Purchased / Received Date Validation")
        Else
            Dim fdate As DateTime = C1DFromDate.Value
            Dim Todate As DateTime = C1DToDate.Value
            If fdate.Date > Todate.Date Then
                MsgBox("Error in Purchased / Received Date Range!", MsgBoxStyle.OkOnly, "Purchased / Received Date Range Validation")
            Else
                ' Same pipeline as preview, but PreviewNew is created with True, which the
                ' existing comments tie to sending the report to the printer, and it is opened
                ' with Show rather than ShowDialog.
                Cursor.Current = Cursors.WaitCursor
                btnPreview.Enabled = False                      'Disable Preview Button
                btnExit.Enabled = False                         'Disable Exit Button
                btnPrint.Enabled = False                        'Disable Print Button 
                '-----------------------------------------------------------------------------------------
                Cursor.Current = Cursors.WaitCursor
                PrintVendPurchList()                                     'Setup Report
                Pdoc.Generate()                                          'Generated Report
                Dim myPreview As New PreviewNew(Pdoc, "Print Parts Purchased from Vendor", True)
                myPreview.Show(Me)                              'Send Report to Printer
                myPreview.Dispose()                             'Release Memory Used
                Pdoc.Clear()
                GC.Collect()
                ' Focus comes back to this form after the print window is opened and released.
                Me.Focus()
                Cursor.Current = Cursors.Default
                '-----------------------------------------------------------------------------------------
                btnPreview.Enabled = True                       'Enable Preview Button
                btnExit.Enabled = True                          'Enable Exit Button
                btnPrint.Enabled = True                         'Enable Print Button 
                fdate = Nothing
                Todate = Nothing
            End If
        End If
    End Sub
    ''' <summary>
    ''' Double-click and F5 are the two ways into the vendor lookup, matching the tooltip on the
    ''' box.
    ''' </summary>
    Private Sub txtVendor_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtVendor.DoubleClick
        LookVendor()
    End Sub
    Private Sub txtVendor_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtVendor.KeyDown
        If e.KeyCode = Windows.Forms.Keys.F5 Then
            e.Handled = True                                'Supress Beep
            LookVendor()
        End If
    End Sub
    ''' <summary>
    ''' The code is trimmed and upper-cased, then any code shorter than 20 characters is widened to
    ''' 20 by FillInSpace before the VENDOR_VENDOR index search. A blank box skips the check and
    ''' leaves the name label empty. An unknown code clears the box and cancels the focus change, so
    ''' leaving again with the now-blank box succeeds.
    ''' </summary>
    Private Sub txtVendor_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtVendor.Validating
        Dim cs As String = txtVendor.Text.ToString.ToUpper.Trim
        lblVendName.ResetText()
        If cs.ToString.Length > 0 Then
            If cs.ToString.Length < 20 Then
                cs = FillInSpace(cs.ToString, 20)                   'Make sure enough Spaces
            End If
            If TVendorTable.Find("VENDOR:" + PrepareStr(cs.ToString), "VENDOR_VENDOR", False, False) Then
                lblVendName.Text = GetStrData(TVendorTable, "Name").ToString.Trim
            Else
                MsgBox("Vendor Code NOT on File.", MsgBoxStyle.Critical, "Vendor Code Validation")
                txtVendor.Clear()
                e.Cancel = True
            End If
        End If
        cs = Nothing
    End Sub
    ''' <summary>
    ''' Fills Pdoc with a page header table and a body table built row by row from TInAdjTable. Ctr
    ''' is always the next free body row, and the RenderTable grows as cells past its end are
    ''' assigned.
    ''' </summary>
    Private Sub PrintVendPurchList()
        Dim Ctr As Integer = 0                                      'Set Counter
        Dim NameVend As String = ""
        Dim pVend As String = ""
        Dim Ven As String = ""
        ' Each array has four slots, 0 to 3, but only 1 to 3 are used: 1 is units, 2 is total cost
        ' and 3 is total price.
        Dim Ctm As Double() = New Double(3) {}                      'Vendor Totals
        Dim GTm As Double() = New Double(3) {}                      'Grand Totals                
        ' The code is padded to 20 characters the same way as in txtVendor_Validating, so it can
        ' be compared with the Vendor field in the filter below.
        pVend = txtVendor.Text.ToString.Trim                        'Vendor Code
        If pVend.ToString.Length > 0 Then                           'Is there data?
            If pVend.ToString.Length < 20 Then
                pVend = FillInSpace(pVend.ToString, 20)             'Make sure enough Spaces
            End If
        End If
        'Define Output Table
        Dim tbl As New RenderTable(Pdoc)                            'Define Report Header
        Dim Rtbl As New RenderTable(Pdoc)                           'Define Report Table to be printed
        '---------------------------------------------------------------
        Pdoc.PageLayout.PageSettings.Landscape = True               'landscape printing            
        Pdoc.PageLayout.PageSettings.BottomMargin = ".3in"          'bottom margin
        Pdoc.PageLayout.PageSettings.TopMargin = ".3in"             'top margin
        Pdoc.PageLayout.PageSettings.RightMargin = ".3in"           'right margin
        Pdoc.PageLayout.PageSettings.LeftMargin = ".3in"            'left margin    
        Pdoc.Style.FontName = "Times New Roman"                     'Font Name      
        ' The company name in the header comes from whichever record TSysValueTable is on after
        ' First.
        TSysValueTable.First()                                      'Point at Value Setup Record
        ' As the page header, tbl is repeated on every page, and the C1 preview engine fills the
        ' [PageNo] and [PageCount] tags in row 2 for each page.
        Pdoc.PageLayout.PageHeader = tbl
        tbl.Cols(0).SizingMode = TableSizingModeEnum.Auto
        tbl.Cols(1).SizingMode = TableSizingModeEnum.Auto
        tbl.Cols(2).SizingMode = TableSizingModeEnum.Auto
        tbl.Style.Spacing.Bottom = "2mm"
        tbl.Cols(0).Style.TextAlignHorz = AlignHorzEnum.Left
        tbl.Cols(1).Style.TextAlignHorz = AlignHorzEnum.Center
        tbl.Cols(2).Style.TextAlignHorz = AlignHorzEnum.Right
        'ROW 1
        tbl.Cells(0, 0).SpanCols = 3
        tbl.Cells(0, 0).Style.TextAlignHorz = AlignHorzEnum.Center
        tbl.Cells(0, 0).Text = GetStrData(TSysValueTable, "Company").ToString.Trim
        tbl.Cells(0, 0).Style.FontSize = 12
        tbl.Cells(0, 0).Style.FontBold = True
        tbl.Cells(0, 0).Style.FontUnderline = True
        'ROW 2
        tbl.Cells(1, 0).Text = "Date: " + Format(Now.Date, "MMM dd, yyyy")
        tbl.Cells(1, 0).Style.FontSize = 10
        tbl.Cells(1, 0).Style.FontBold = True
        tbl.Cells(1, 1).Text = "Parts Purchased From Vendor"
        tbl.Cells(1, 1).Style.FontSize = 10
        tbl.Cells(1, 1).Style.FontBold = True
        tbl.Cells(1, 2).Text = "Page: [PageNo] of  [PageCount]"
        tbl.Cells(1, 2).Style.FontSize = 10
        tbl.Cells(1, 2).Style.FontBold = True
        'ROW 3
        tbl.Cells(2, 0).SpanCols = 3
        tbl.Cells(2, 0).Style.TextAlignHorz = AlignHorzEnum.Center
        ' The selected range is printed in the header, so the printout records which dates it
        ' covers.
        tbl.Cells(2, 0).Text = "From Purchase/Rec Date: " + Format(C1DFromDate.Value, "MMM dd, yyyy") + " TO: " + Format(C1DToDate.Value, "MMM dd, yyyy")
        tbl.Cells(2, 0).Style.FontSize = 10
        tbl.Cells(2, 0).Style.FontBold = True

        '--------------------------------Output Report---------------------------------------
        Ctr = 0
        ' Row 0 is marked as a page-header row group, so the column titles repeat at the top of
        ' every page the table runs onto.
        Rtbl.RowGroups(0, 1).PageHeader = True                                      'repeat heading
        Rtbl.Cells(0, 0).Text = "PART CODE"
        Rtbl.Cells(0, 1).Text = "DATE"
        Rtbl.Cells(0, 2).Text = "TYPE"
        Rtbl.Cells(0, 3).Text = "QUANTITY"
        Rtbl.Cells(0, 4).Text = "COST"
        Rtbl.Cells(0, 5).Text = "TOTAL COST"
        Rtbl.Cells(0, 6).Text = "PRICE"
        Rtbl.Cells(0, 7).Text = "TOTAL PRICE"
        Rtbl.Cells(0, 8).Text = "VENDOR INVOICE"
        Rtbl.Cells(0, 9).Text = "INV. POSTED"

        Rtbl.Rows(0).Style.Font = New Font("TIMES NEW ROMAN", 8, FontStyle.Bold)    'Font Name Size and Style of Report Body
        Rtbl.Rows(0).Style.TextAlignVert = AlignVertEnum.Center                     'Justification Up and Down Center
        Rtbl.Rows(0).Style.TextAlignHorz = AlignHorzEnum.Center                     'Justification Sideways
        Rtbl.Rows(0).Style.BackColor = Drawing.Color.FromArgb(225, 225, 225)        'Set Colors to Gray
        Rtbl.Cols(0).Width = 1.7
        Rtbl.Cols(1).Width = 0.9
        Rtbl.Cols(2).Width = 0.5
        Rtbl.Cols(3).Width = 0.9
        Rtbl.Cols(4).Width = 0.9
        Rtbl.Cols(5).Width = 1.1
        Rtbl.Cols(6).Width = 0.9
        Rtbl.Cols(7).Width = 1.1
        Rtbl.Cols(8).Width = 1.0
        Rtbl.Cols(9).Width = 0.8
        Rtbl.Cols(3).Style.TextAlignHorz = AlignHorzEnum.Right
        Rtbl.Cols(4).Style.TextAlignHorz = AlignHorzEnum.Right
        Rtbl.Cols(5).Style.TextAlignHorz = AlignHorzEnum.Right
        Rtbl.Cols(6).Style.TextAlignHorz = AlignHorzEnum.Right
        Rtbl.Cols(7).Style.TextAlignHorz = AlignHorzEnum.Right
        ' Row 0 holds the column titles, so detail output starts at row 1.
        Ctr = 1                                                         'Starting Row
        Dim ToDateRange As Date
        Dim FrDateRange As Date
        Dim i As Long = 0
        Dim TUnit As Double() = New Double(3) {}                        'Part Totals
        Dim NetTot As Double = 0.0
        Dim Found As Boolean
        Dim Part As String = ""
        ' i is used as the loop counter here and also as a quantity holder further down. That
        ' reuse works because each For loop sets i again from 1.
        For i = 1 To 3                                                   'Zero out Grand Totals
            GTm(i) = 0
        Next i
        lblMsg.Visible = True
        lblMsg.Text = "Processing Inventory Purchase List..."
        lblMsg.Refresh()
        ToDateRange = C1DToDate.Value
        FrDateRange = C1DFromDate.Value
        ' The index must be set before filtering so records come back in vendor and part order,
        ' which the grouping loops depend on. The vendor clause is added only when a code was
        ' entered; otherwise every vendor in the date range is read.
        TInAdjTable.ActiveIndex = "INADJ_VENDPV"
        If pVend.ToString.Trim.Length > 0 Then
            TInAdjTable.SetFilter("(DATEREC >= '" + RetDBDateFormat(FrDateRange.Date) + _
                                   "' AND DATEREC <= '" + RetDBDateFormatTime(ToDateRange.Date) + _
                                   "') AND VENDOR = " + PrepareStr(pVend.ToString), True)
        Else
            TInAdjTable.SetFilter("DATEREC >= '" + RetDBDateFormat(FrDateRange.Date) + _
                                   "' AND DATEREC <= '" + RetDBDateFormatTime(ToDateRange.Date) + _
                                   "'", True)
        End If
        TInAdjTable.First()                                         'Point at First Record
        ' Three nested loops handle the groups. The outer loop runs once per vendor, the middle
        ' once per part within that vendor, and the inner once per record of that vendor and part.
        ' Only the inner loop moves the table forward, so each outer loop ends when the current
        ' record's key no longer matches or the table runs out.
        Do Until TInAdjTable.EndOfTable                             'Read until eof
            For i = 1 To 3                                          'Zero out Vendor Totals
                Ctm(i) = 0
            Next i
            ' Found marks whether the heading row for the current vendor has been written yet. It
            ' is cleared once per vendor and set by the first detail record.
            Found = False
            Ven = GetStrData(TInAdjTable, "Vendor").ToString        'Read First Vendor Code
            Do While GetStrData(TInAdjTable, "Vendor") = Ven.ToString And Not TInAdjTable.EndOfTable
                Part = GetStrData(TInAdjTable, "PartNo").ToString   'Part Code
                For i = 1 To 3                                      'Zero out Part Totals
                    TUnit(i) = 0
                Next i
                Do While GetStrData(TInAdjTable, "Vendor").ToString = Ven.ToString And GetStrData(TInAdjTable, "PartNo").ToString = Part.ToString And Not TInAdjTable.EndOfTable
                    ' The heading is written once, just before the vendor's first detail row. It
                    ' is grey, bold 9pt and spans 8 columns, and shows the vendor name and code
                    ' when the code is found in TVendorTable, or a single space when it is not.
                    If Not Found Then                                       'New Vendor
                        Found = True
                        lblMsg.Text = "Processing Vendor: " + Ven.ToString.Trim
                        lblMsg.Refresh()
                        Rtbl.Rows(Ctr).Style.BackColor = Drawing.Color.FromArgb(225, 225, 225)
                        Rtbl.Cells(Ctr, 0).SpanCols = 8
                        NameVend = " "
                        If TVendorTable.Find("VENDOR:" + PrepareStr(Ven.ToString), "VENDOR_VENDOR", False, False) Then
                            NameVend = GetStrData(TVendorTable, "Name").ToString.Trim + "  " + Ven.ToString.Trim
                        End If
                        Rtbl.Cells(Ctr, 0).Text = NameVend.ToString
                        Rtbl.Rows(Ctr).Style.Font = New Font("TIMES NEW ROMAN", 9, FontStyle.Bold)    'Font Name Size and Style of Report Body
                        Ctr = Ctr + 1
                    End If
                    'Write Details
                    Rtbl.Cells(Ctr, 0).Text = GetStrData(TInAdjTable, "PartNo").ToString.Trim
                    ' A null receive date prints as a blank cell instead of passing Nothing to
                    ' Format.
                    If TInAdjTable.Get("DateRec").IsNull Then
                        Rtbl.Cells(Ctr, 1).Text = " "
                    Else
                        Rtbl.Cells(Ctr, 1).Text = Format(TInAdjTable.Get("DateRec").Value, "MMM dd, yyyy")
                    End If
                    Rtbl.Cells(Ctr, 2).Text = GetStrData(TInAdjTable, "Type").ToString.Trim
                    Rtbl.Cells(Ctr, 3).Text = Format(GetInt64Data(TInAdjTable, "Qty"), "###,###,##0")
                    Rtbl.Cells(Ctr, 4).Text = Format(GetDoubleData(TInAdjTable, "Cost"), "$###,###,##0.00")

                    ' NetTot is used twice per record: first quantity times cost for column 5 and
                    ' TUnit(2), then quantity times price for column 7 and TUnit(3). For example,
                    ' qty 4, cost 2.50 and price 3.75 give 10.00 total cost and 15.00 total price.
                    NetTot = GetInt64Data(TInAdjTable, "Qty") * GetDoubleData(TInAdjTable, "Cost")
                    ' The quantity goes through the Long i before being added to the unit total.
                    i = GetInt64Data(TInAdjTable, "Qty")
                    TUnit(1) = TUnit(1) + i                                             'Total Units
                    TUnit(2) = TUnit(2) + NetTot                                        'Total Cost
                    Rtbl.Cells(Ctr, 5).Text = Format(NetTot, "$###,###,##0.00")


                    Rtbl.Cells(Ctr, 6).Text = Format(GetDoubleData(TInAdjTable, "Price"), "$###,###,##0.00")
                    NetTot = GetInt64Data(TInAdjTable, "Qty") * GetDoubleData(TInAdjTable, "Price")
                    Rtbl.Cells(Ctr, 7).Text = Format(NetTot, "$###,###,##0.00")
                    Rtbl.Cells(Ctr, 8).Text = GetStrData(TInAdjTable, "PayableInvoice").ToString.Trim
                    ' The posted column is filled only when a payable invoice number is present;
                    ' it shows POSTED or OPEN from the PayablePosted flag.
                    If GetStrData(TInAdjTable, "PayableInvoice").ToString.Trim.Length > 0 Then
                        If GetBooleanData(TInAdjTable, "PayablePosted") Then
                            Rtbl.Cells(Ctr, 9).Text = "POSTED"
                        Else
                            Rtbl.Cells(Ctr, 9).Text = "OPEN"
                        End If
                    End If
                    TUnit(3) = TUnit(3) + NetTot                                        'Total Price
                    'Round
                    For i = 1 To 3
                        TUnit(i) = Math.Round(TUnit(i), 2)
                    Next i
                    Rtbl.Rows(Ctr).Style.Font = New Font("TIMES NEW ROMAN", 8, FontStyle.Regular)    'Font Name Size and Style of Report Body
                    Ctr = Ctr + 1                                                                       'Next Line
                    TInAdjTable.Next()                                                                  'Read Next Detail
                Loop
                ' After a part's last record, the report writes a full-width blank row, then a
                ' bold part totals row with units, cost and price in columns 3, 5 and 7, then a
                ' grey spacer row. The part totals are then rolled into the vendor totals.
                If Found Then
                    Rtbl.Cells(Ctr, 0).SpanCols = 10
                    Ctr = Ctr + 1
                    Rtbl.Cells(Ctr, 0).SpanCols = 2
                    Rtbl.Cells(Ctr, 0).Text = " Part Code TOTALS:"
                    Rtbl.Cells(Ctr, 3).Text = Format(TUnit(1), "###,###,##0")
                    Rtbl.Cells(Ctr, 5).Text = Format(TUnit(2), "$###,###,##0.00")
                    Rtbl.Cells(Ctr, 7).Text = Format(TUnit(3), "$###,###,##0.00")
                    Rtbl.Rows(Ctr).Style.Font = New Font("TIMES NEW ROMAN", 8, FontStyle.Bold)    'Font Name Size and Style of Report Body
                    Ctr = Ctr + 1
                    For i = 1 To 3
                        Ctm(i) = Ctm(i) + TUnit(i)                                                  'Vendor Totals 
                        Ctm(i) = Math.Round(Ctm(i), 2)                                              'Round
                    Next i
                    Rtbl.Rows(Ctr).Style.BackColor = Drawing.Color.FromArgb(225, 225, 225)
                    Ctr = Ctr + 1
                End If
            Loop
            ' The vendor totals row shows only cost and price. Units are still summed into Ctm(1),
            ' and from there into GTm(1), but are not printed at vendor or grand level.
            Rtbl.Cells(Ctr, 0).SpanCols = 10
            Ctr = Ctr + 1
            Rtbl.Cells(Ctr, 0).SpanCols = 2
            Rtbl.Cells(Ctr, 0).Text = " VENDOR TOTALS:"
            Rtbl.Cells(Ctr, 5).Text = Format(Ctm(2), "$###,###,##0.00")
            Rtbl.Cells(Ctr, 7).Text = Format(Ctm(3), "$###,###,##0.00")
            Rtbl.Rows(Ctr).Style.Font = New Font("TIMES NEW ROMAN", 8, FontStyle.Bold)    'Font Name Size and Style of Report Body
            Ctr = Ctr + 1
            For i = 1 To 3
                GTm(i) = GTm(i) + Ctm(i)                                'Add to Grand Totals
                GTm(i) = Math.Round(GTm(i), 2)
            Next i
            Rtbl.Rows(Ctr).Style.BackColor = Drawing.Color.FromArgb(225, 225, 225)
            Ctr = Ctr + 1
        Loop
        ' When the filter returns no records, the loops are skipped and the table holds only the
        ' titles, a blank row and a GRAND TOTALS row at $0.00.
        Rtbl.Cells(Ctr, 0).SpanCols = 10
        Ctr = Ctr + 1
        Rtbl.Cells(Ctr, 0).SpanCols = 2
        Rtbl.Cells(Ctr, 0).Text = " GRAND TOTALS:"
        Rtbl.Cells(Ctr, 5).Text = Format(GTm(2), "$###,###,##0.00")
        Rtbl.Cells(Ctr, 7).Text = Format(GTm(3), "$###,###,##0.00")
        Rtbl.Rows(Ctr).Style.Font = New Font("TIMES NEW ROMAN", 8, FontStyle.Bold)  'Font Name Size and Style of Report Body
        Ctr = Ctr + 1
        ' These table-wide styles are set after the rows are filled. Rows given their own Font
        ' above keep it, while the 8pt size applies to cells without one.
        Rtbl.CellStyle.FontSize = 8
        Rtbl.CellStyle.Padding.All = "1mm"
        Rtbl.Style.Borders.All = New LineDef("1pt", Drawing.Color.Black)        'Draw Borders 
        Rtbl.Style.GridLines.All = New LineDef("1pt", Drawing.Color.Black)      'Draw grid lines 
        Rtbl.Style.GridLines.Horz = New LineDef("1pt", Drawing.Color.Black)     'Box Lines
        Rtbl.Style.GridLines.Vert = New LineDef("1pt", Drawing.Color.Black)     'Box Lines 
        ' Adding Rtbl to the body is the last change to Pdoc; the caller then calls Generate to
        ' lay out the pages.
        Pdoc.Body.Children.Add(Rtbl)                                                            'Add report Table Body
        Rtbl = Nothing                                                                  'Release Table Body
        tbl = Nothing                                                                   'Release Table Header
        Ctr = 0
        NameVend = Nothing
        pVend = Nothing
        Ven = Nothing
        Ctm = Nothing
        GTm = Nothing
        ToDateRange = Nothing
        FrDateRange = Nothing
        i = 0
        TUnit = Nothing
        NetTot = Nothing
        Found = Nothing
        Part = Nothing
        lblMsg.Visible = False
        ' The date and vendor filter is removed so later reads of the shared TInAdjTable see every
        ' record. ActiveIndex is left set to INADJ_VENDPV.
        TInAdjTable.ResetFilter()
        GC.Collect()
    End Sub
End Class
