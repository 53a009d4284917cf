' Builds and shows a payables aging report for one vendor or for all vendors, aged up to a chosen
' invoice date. The preview and print buttons check the date, lock the buttons and call
' PrPayAgedList, which fills the shared Pdoc. They then generate the document, pass it to a
' PreviewNew window and clear Pdoc so the next run starts empty. The vendor box can be filled from
' a lookup dialog through SysVar.iStrData and is checked against SysVar.TVendorTable on
' Validating. PrPayAgedList filters SysVar.TPayableTable, walks it in vendor-index order and
' writes invoice rows, per-vendor totals and grand totals into one table.
Option Strict Off
Option Explicit On
Imports System
Imports System.ComponentModel
Imports System.Drawing.Printing
Imports System.Drawing
Imports C1.C1Preview
Public Class PrPayAge

   Private Sub LookVendor()
      ' The lookup dialog's choice is read back from SysVar.iStrData, so it is reset first so a
      ' value from an earlier lookup cannot be copied in. Cancelling leaves the text box
      ' unchanged.
      SysVar.iStrData = " "
      Dim mLook As New LookVend(txtVendor.Text.ToString)
      If mLook.ShowDialog = Windows.Forms.DialogResult.OK Then
         txtVendor.Text = SysVar.iStrData.ToString
      End If
      mLook.Dispose()
   End Sub
   Private Sub PrPayAge_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
      ' Pdoc is owned by the form and is released only here. Each report run only clears it.
      Pdoc.Dispose()
      GC.Collect()
   End Sub
   Private Sub PrPayAge_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
      If e.KeyCode = Keys.Enter Then
         e.Handled = True
         ' Turns Enter into Tab, so Enter moves focus to the next control like Tab does.
         SendKeys.Send("{Tab}")
      End If
   End Sub
   Private Sub PrPayAge_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
      ToolTip.SetToolTip(btnExit, "Close and Exit Payable Aging List")
      ToolTip.SetToolTip(btnPrint, "Print Aged Payable List directly to Printer")
      ToolTip.SetToolTip(btnPreview, "Preview Aged Payable List")
      ToolTip.SetToolTip(C1DToDate, "Enter Payable Aging To Invoice Date")
      ToolTip.SetToolTip(txtVendor, "Enter Vendor Code - Press F5 or Double Click to Search / Browse Vendor File")
      ' The to-date defaults to today, so a report can be run without touching the date.
      C1DToDate.Value = Now.Date
      Windows.Forms.Cursor.Current = Cursors.Default
   End Sub
   Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
      Me.Close()
   End Sub
   Private Sub btnPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPreview.Click
      ' A null to-date would leave the aging cutoffs and the INVDATE filter without a value, so
      ' the report is refused.
      If C1DToDate.ValueIsDbNull = True Then
         MsgBox("Error in Payable Aging TO Invoice Date!", MsgBoxStyle.OkOnly, "Payable Aging TO Invoice Date Validation")
         Exit Sub
      End If
      Windows.Forms.Cursor.Current = Cursors.WaitCursor
      btnPreview.Enabled = False
      btnExit.Enabled = False
      btnPrint.Enabled = False

      ' PrPayAgedList adds a new table to Pdoc.Body on each run, so the Clear below is needed or
      ' later previews would stack earlier reports.
      PrPayAgedList()
      Pdoc.Generate()
      Dim mPrv As New PreviewNew(Pdoc, "Payable Aging List", False)
      mPrv.ShowDialog(Me)
      mPrv.Dispose()
      Pdoc.Clear()
      GC.Collect()

      btnPreview.Enabled = True
      btnExit.Enabled = True
      btnPrint.Enabled = True
      Windows.Forms.Cursor.Current = Cursors.Default
   End Sub
   ''' <summary>
   ''' Uses the same steps as the preview button, but passes True as the third PreviewNew argument
   ''' and opens the window with Show instead of ShowDialog.
   ''' </summary>
   Private Sub btnPrint_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPrint.Click

      If C1DToDate.ValueIsDbNull = True Then
         MsgBox("Error in Payable Aging TO Invoice Date!", MsgBoxStyle.OkOnly, "Payable Aging TO Invoice Date Validation")
         Exit Sub
      End If
      Windows.Forms.Cursor.Current = Cursors.WaitCursor
      btnPreview.Enabled = False
      btnExit.Enabled = False
      btnPrint.Enabled = False
      Windows.Forms.Cursor.Current = Cursors.WaitCursor
      PrPayAgedList()
      Pdoc.Generate()
      Dim mPrv As New PreviewNew(Pdoc, "Payable Aging List", True)
      mPrv.Show(Me)
      mPrv.Dispose()
      Pdoc.Clear()
      GC.Collect()
      Me.Focus()
      Windows.Forms.Cursor.Current = Cursors.Default
      btnPreview.Enabled = True
      btnExit.Enabled = True
      btnPrint.Enabled = True
   End Sub

   Private Sub txtVendor_DoubleClick(sender As Object, e As EventArgs) Handles txtVendor.DoubleClick
      LookVendor()
   End Sub
   Private Sub txtVendor_KeyDown(sender As Object, e As KeyEventArgs) Handles txtVendor.KeyDown
      If e.KeyCode = Keys.F5 Then
         e.Handled = True
         LookVendor()
      End If
   End Sub
   Private Sub txtVendor_Validating(sender As Object, e As CancelEventArgs) Handles txtVendor.Validating
      Dim mStr As String
      ' The code is uppercased and trimmed before lookup. An empty box skips the check, which
      ' means all vendors.
      mStr = txtVendor.Text.ToString.ToUpper.Trim
      lblVendName.ResetText()
      If mStr.ToString.Length > 0 Then
         ' Codes shorter than 20 characters go through SysFunc.FillInSpace with 20, the same
         ' handling PrPayAgedList uses before filtering, so both look up the same key.
         If mStr.ToString.Length < 20 Then mStr = SysFunc.FillInSpace(mStr.ToString, 20)
         If SysVar.TVendorTable.Find("VENDOR:" & SysFunc.PrepareStr(mStr.ToString), "VENDOR_VENDOR", False, False) = True Then
            lblVendName.Text = DBFOpen.GetStrData(SysVar.TVendorTable, "Name").ToString.Trim
         Else
            MsgBox("Vendor Code NOT on File.", MsgBoxStyle.Critical, "Vendor Code Validation")
            txtVendor.Clear()
            ' Cancelling keeps focus in the box after an unknown code has been cleared.
            e.Cancel = True
         End If
      End If
      mStr = Nothing
   End Sub
   ''' <summary>
   ''' Records are read in PAYABLE_VENDOR index order. A vendor group ends when the Vendor value
   ''' changes, so grouping depends on each vendor's rows being adjacent under that index. Array
   ''' slot 1 holds the invoice Total, slots 2 to 5 hold the four aging buckets and slot 6 holds the
   ''' balance. These map to report columns 2 to 7, and slot 0 is unused.
   ''' </summary>
   Private Sub PrPayAgedList()
      Dim mRow As Integer = 0
      Dim ii As Long
      Dim mVendorName As String = ""
      Dim mVendor As String = ""
      Dim mSaveVend As String = ""
      Dim mSortE(6) As Double
      Dim mGrand(6) As Double
      Dim mOutStand As Double = 0
      Dim mTotalAmt As Double = 0
      Dim mToDate As Date
      Dim mInvDate As Date
      Dim mVendPass As Boolean

      ' Unlike the Validating handler, this only trims and does not uppercase. A non-empty code
      ' limits the run to one vendor group.
      mVendor = txtVendor.Text.ToString.Trim
      If mVendor.ToString.Length > 0 Then
         If mVendor.ToString.Length < 20 Then mVendor = SysFunc.FillInSpace(mVendor.ToString, 20)
      End If

      Dim TTC As New RenderTable(Pdoc)
      Dim rt As New RenderTable(Pdoc)
      Pdoc.PageLayout.PageSettings.BottomMargin = ".3in"
      Pdoc.PageLayout.PageSettings.TopMargin = ".3in"
      Pdoc.PageLayout.PageSettings.RightMargin = ".3in"
      Pdoc.PageLayout.PageSettings.LeftMargin = ".3in"
      Pdoc.Style.FontName = "Times New Roman"
      SysVar.TSysValueTable.First()
      ' [PageNo] and [PageCount] in the header cells are C1 Preview tags that are replaced when
      ' the document is generated.
      Pdoc.PageLayout.PageHeader = TTC
      TTC.Cols(0).SizingMode = TableSizingModeEnum.Fixed
      TTC.Cols(1).SizingMode = TableSizingModeEnum.Fixed
      TTC.Cols(2).SizingMode = TableSizingModeEnum.Fixed
      TTC.Style.Spacing.Bottom = "2mm"
      TTC.Cols(0).Style.TextAlignHorz = AlignHorzEnum.Left
      TTC.Cols(1).Style.TextAlignHorz = AlignHorzEnum.Center
      TTC.Cols(2).Style.TextAlignHorz = AlignHorzEnum.Right
      TTC.Cells(0, 0).SpanCols = 3
      TTC.Cells(0, 0).Style.TextAlignHorz = AlignHorzEnum.Center
      TTC.Cells(0, 0).Text = DBFOpen.GetStrData(SysVar.TSysValueTable, "Company").ToString.Trim
      TTC.Cells(0, 0).Style.FontSize = 12
      TTC.Cells(0, 0).Style.FontBold = True
      TTC.Cells(0, 0).Style.FontUnderline = True
      TTC.Cells(1, 0).Text = "Date: " & Format(Now.Date, "MMM dd, yyyy")
      TTC.Cells(1, 0).Style.FontSize = 10
      TTC.Cells(1, 0).Style.FontBold = True
      TTC.Cells(1, 1).Text = "PAYABLES AGING LIST"
      TTC.Cells(1, 1).Style.FontSize = 10
      TTC.Cells(1, 1).Style.FontBold = True
      TTC.Cells(1, 2).Text = "Page: [PageNo] of  [PageCount]"
      TTC.Cells(1, 2).Style.FontSize = 10
      TTC.Cells(1, 2).Style.FontBold = True
      TTC.Cells(2, 0).SpanCols = 3
      TTC.Cells(2, 0).Style.TextAlignHorz = AlignHorzEnum.Center
      TTC.Cells(2, 0).Text = "Payables Aging To Invoice Date: " & Format(C1DToDate.Value, "MMM dd, yyyy")
      TTC.Cells(2, 0).Style.FontSize = 10
      TTC.Cells(2, 0).Style.FontBold = True
      '
      '- - -Start PRINTING the Report
      '
      mRow = 0
      ' Row 0 is marked as a page header, so the column titles repeat on every page. Data rows
      ' therefore start at row 1.
      rt.RowGroups(0, 1).PageHeader = True
      rt.Cells(0, 0).Text = "INV. DATE"
      rt.Cells(0, 1).Text = "INVOICE #"
      rt.Cells(0, 2).Text = "AMOUNT"
      rt.Cells(0, 3).Text = "CURRENT"
      rt.Cells(0, 4).Text = "15-30 DAYS"
      rt.Cells(0, 5).Text = "30-45 DAYS"
      rt.Cells(0, 6).Text = "> 45 DAYS"
      rt.Cells(0, 7).Text = "BALANCE"
      rt.Rows(0).Style.Font = New Font("TIMES NEW ROMAN", 10, FontStyle.Bold)
      rt.Rows(0).Style.TextAlignVert = AlignVertEnum.Center
      rt.Rows(0).Style.TextAlignHorz = AlignHorzEnum.Center
      rt.Rows(0).Style.BackColor = Color.FromArgb(&HE1, &HE1, &HE1)
      rt.Cols(0).Width = 0.9
      rt.Cols(1).Width = 0.9
      rt.Cols(2).Width = 1.1
      rt.Cols(3).Width = 1
      rt.Cols(4).Width = 1
      rt.Cols(5).Width = 1
      rt.Cols(6).Width = 1
      rt.Cols(7).Width = 1.2
      rt.Cols(2).Style.TextAlignHorz = AlignHorzEnum.Right
      rt.Cols(3).Style.TextAlignHorz = AlignHorzEnum.Right
      rt.Cols(4).Style.TextAlignHorz = AlignHorzEnum.Right
      rt.Cols(5).Style.TextAlignHorz = AlignHorzEnum.Right
      rt.Cols(6).Style.TextAlignHorz = AlignHorzEnum.Right
      rt.Cols(7).Style.TextAlignHorz = AlignHorzEnum.Right
      '
      '- - -Start "GRAND" Accumulate Loop
      '- - -Clear GRAND totals array
      '
      For ii = 1 To 6
         mGrand(ii) = 0
      Next ii
      mRow = 1
      mVendPass = True
      '
      '- - -Prime Vendor WILD CARD Search Specialty (Instead of using table FIND)
      '
      lblMsg.Visible = True
      lblMsg.Text = "Processing Payable Aging List..."
      lblMsg.Refresh()
      mToDate = C1DToDate.Value
      mOutStand = 0
      ' The vendor index must be active before filtering and moving to First, so that the
      ' group-break loop below sees each vendor's rows together.
      SysVar.TPayableTable.ActiveIndex = "PAYABLE_VENDOR"
      If mVendor.ToString.Trim.Length > 0 Then
         ' Only rows dated on or before the to-date with STATUS 'DUE ' (with the trailing space)
         ' pass the filter. SysVar.TPayableTable is shared, so its filter is reset at the end.
         SysVar.TPayableTable.SetFilter("INVDATE <= '" & SysFunc.RetDBDateFormat(mToDate.Date) & "' AND VENDOR = " & SysFunc.PrepareStr(mVendor.ToString) & " AND STATUS = 'DUE '", True)
      Else
         SysVar.TPayableTable.SetFilter("INVDATE <= '" & SysFunc.RetDBDateFormat(mToDate.Date) & "' AND STATUS = 'DUE '", True)
      End If
      SysVar.TPayableTable.First()
      Do While SysVar.TPayableTable.EndOfTable = False
         '
         '- - -Clear Vendor totals array
         '
         For ii = 1 To 6
            mSortE(ii) = 0
         Next ii
         ' mVendPass stays False until the vendor's first row with a non-zero OutStand. Vendors
         ' whose rows are all zero get no name row and no totals.
         mVendPass = False
         ' mSaveVend keeps the untrimmed Vendor value, so the group break compares raw field text.
         mSaveVend = DBFOpen.GetStrData(SysVar.TPayableTable, "Vendor").ToString
         '
         '- - -Start "Vendor" Loop
         '
         Do While DBFOpen.GetStrData(SysVar.TPayableTable, "Vendor").ToString = mSaveVend.ToString And DBFOpen.GetStrData(SysVar.TPayableTable, "Status").ToString.Trim = "DUE" And SysVar.TPayableTable.EndOfTable = False
            If SysVar.TPayableTable.Get("InvDate").IsNull Then
               ' A missing invoice date is aged as today. Today is never earlier than a to-date of
               ' today or before, so such rows land in CURRENT.
               mInvDate = Now.Date
            Else
               mInvDate = SysVar.TPayableTable.Get("InvDate").Value
            End If
            mOutStand = 0
            mTotalAmt = 0
            mOutStand = DBFOpen.GetDoubleData(SysVar.TPayableTable, "OutStand")
            mTotalAmt = DBFOpen.GetDoubleData(SysVar.TPayableTable, "Total")
            ' Rows with zero outstanding are skipped completely, so their Total is also left out
            ' of the AMOUNT sum.
            If mOutStand <> 0 Then
               If mVendPass = False Then
                  mVendPass = True
                  lblMsg.Text = "Processing Vendor: " & mSaveVend.ToString.Trim
                  lblMsg.Refresh()
                  '- - -Issue Vendor NAME on report
                  '
                  rt.Cells(mRow, 0).SpanCols = 8
                  mVendorName = ""
                  ' If the vendor is not on file, the name row is printed blank.
                  If SysVar.TVendorTable.Find("VENDOR:" & SysFunc.PrepareStr(mSaveVend.ToString), "VENDOR_VENDOR", False, False) = True Then
                     mVendorName = DBFOpen.GetStrData(SysVar.TVendorTable, "Name").ToString.Trim & "  " & mSaveVend.ToString.Trim
                  End If
                  rt.Cells(mRow, 0).Text = mVendorName.ToString
                  rt.Rows(mRow).Style.Font = New Font("TIMES NEW ROMAN", 9, FontStyle.Bold)
                  rt.Rows(mRow).Style.BackColor = Color.FromArgb(&HE1, &HE1, &HE1)
                  mRow = mRow + 1
               End If
               rt.Cells(mRow, 0).Text = Format(mInvDate, "MMM dd, yyyy")
               rt.Cells(mRow, 1).Text = DBFOpen.GetStrData(SysVar.TPayableTable, "InvoiceNum").ToString.Trim
               rt.Cells(mRow, 2).Text = Format(mTotalAmt, "$###,###,##0.00")
               rt.Cells(mRow, 3).Text = "0.00"
               rt.Cells(mRow, 4).Text = "0.00"
               rt.Cells(mRow, 5).Text = "0.00"
               rt.Cells(mRow, 6).Text = "0.00"
               mSortE(1) = mSortE(1) + mTotalAmt
               ' Each row goes into exactly one bucket, measured back from the to-date. A row
               ' dated 10 days before goes in CURRENT, and one exactly 15 days before also goes in
               ' CURRENT. A row 20 days before goes in column 4, one 40 days before in column 5
               ' and one 50 days before in column 6.
               If mInvDate.Date >= DateAdd(DateInterval.Day, -15, mToDate.Date) Then
                  rt.Cells(mRow, 3).Text = Format(mOutStand, "$###,###,##0.00")
                  mSortE(2) = mSortE(2) + mOutStand
               ElseIf mInvDate.Date >= DateAdd(DateInterval.Day, -30, mToDate.Date) Then
                  rt.Cells(mRow, 4).Text = Format(mOutStand, "$###,###,##0.00")
                  mSortE(3) = mSortE(3) + mOutStand
               ElseIf mInvDate.Date >= DateAdd(DateInterval.Day, -45, mToDate.Date) Then
                  rt.Cells(mRow, 5).Text = Format(mOutStand, "$###,###,##0.00")
                  mSortE(4) = mSortE(4) + mOutStand
               Else
                  rt.Cells(mRow, 6).Text = Format(mOutStand, "$###,###,##0.00")
                  mSortE(5) = mSortE(5) + mOutStand
               End If
               ' The BALANCE column always repeats the outstanding amount, so slot 6 equals the
               ' sum of slots 2 to 5.
               rt.Cells(mRow, 7).Text = Format(mOutStand, "$###,###,##0.00")
               mSortE(6) = mSortE(6) + mOutStand
               rt.Rows(mRow).Style.Font = New Font("TIMES NEW ROMAN", 9, FontStyle.Regular)
               mRow = mRow + 1
            End If
            For ii = 1 To 6
               ' Running totals are rounded to cents after every record, so floating-point drift
               ' cannot build up across many invoices.
               mSortE(ii) = Math.Round(mSortE(ii), 2)
            Next ii
            SysVar.TPayableTable.Next()
         Loop
         If mVendPass = True Then
            ' A blank full-width row goes before the vendor totals, and a shaded empty row follows
            ' them as a separator.
            rt.Cells(mRow, 0).SpanCols = 8
            mRow = mRow + 1
            rt.Cells(mRow, 0).SpanCols = 2
            rt.Cells(mRow, 0).Text = " VENDOR TOTALS:"
            rt.Cells(mRow, 2).Text = Format(mSortE(1), "$###,###,##0.00")
            rt.Cells(mRow, 3).Text = Format(mSortE(2), "$###,###,##0.00")
            rt.Cells(mRow, 4).Text = Format(mSortE(3), "$###,###,##0.00")
            rt.Cells(mRow, 5).Text = Format(mSortE(4), "$###,###,##0.00")
            rt.Cells(mRow, 6).Text = Format(mSortE(5), "$###,###,##0.00")
            rt.Cells(mRow, 7).Text = Format(mSortE(6), "$###,###,##0.00")
            rt.Rows(mRow).Style.Font = New Font("TIMES NEW ROMAN", 9, FontStyle.Bold)
            mRow = mRow + 1
            For ii = 1 To 6
               ' Grand totals only take in vendors that printed at least one row, and each sum is
               ' rounded to cents again.
               mGrand(ii) = mGrand(ii) + mSortE(ii)
               mGrand(ii) = Math.Round(mGrand(ii), 2)
            Next ii
            rt.Rows(mRow).Style.BackColor = Color.FromArgb(&HE1, &HE1, &HE1)
            mRow = mRow + 1
            mVendPass = False
         End If
         ' With a vendor given, the filter already holds only that vendor's rows, so one pass
         ' through the group is enough.
         If mVendor.ToString.Trim.Length > 0 Then
            Exit Do
         End If
      Loop
      '
      '- - -Print GRAND totals on last page of Report
      '
      rt.Cells(mRow, 0).SpanCols = 8
      mRow = mRow + 1
      rt.Cells(mRow, 0).SpanCols = 2
      rt.Cells(mRow, 0).Text = " GRAND TOTALS:"
      rt.Cells(mRow, 2).Text = Format(mGrand(1), "$###,###,##0.00")
      rt.Cells(mRow, 3).Text = Format(mGrand(2), "$###,###,##0.00")
      rt.Cells(mRow, 4).Text = Format(mGrand(3), "$###,###,##0.00")
      rt.Cells(mRow, 5).Text = Format(mGrand(4), "$###,###,##0.00")
      rt.Cells(mRow, 6).Text = Format(mGrand(5), "$###,###,##0.00")
      rt.Cells(mRow, 7).Text = Format(mGrand(6), "$###,###,##0.00")
      rt.Rows(mRow).Style.Font = New Font("TIMES NEW ROMAN", 9, FontStyle.Bold)
      mRow = mRow + 1
      ' Fonts, padding and grid lines are applied after all rows exist, and row-level fonts set
      ' earlier take precedence over CellStyle.
      rt.CellStyle.FontSize = 9
      rt.CellStyle.Padding.All = "1mm"
      rt.Style.Borders.All = New LineDef("1pt", Color.Black)
      rt.Style.GridLines.All = New LineDef("1pt", Color.Black)
      rt.Style.GridLines.Horz = New LineDef("1pt", Color.Black)
      rt.Style.GridLines.Vert = New LineDef("1pt", Color.Black)
      Pdoc.Body.Children.Add(rt)
      rt = Nothing
      TTC = Nothing
      mRow = 0
      mVendorName = Nothing
      mVendor = Nothing
      mSaveVend = Nothing
      mSortE = Nothing
      mGrand = Nothing
      mOutStand = 0
      mTotalAmt = 0
      mToDate = Nothing
      mInvDate = Nothing
      ii = 0
      mVendPass = False
      ' Removing the filter returns the shared payable table to unfiltered access for other code.
      SysVar.TPayableTable.ResetFilter()
      lblMsg.Visible = False
      GC.Collect()
      Windows.Forms.Cursor.Current = Cursors.Default
   End Sub
End Class
