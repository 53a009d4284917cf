' Builds a landscape report of non-open, non-void invoices in a chosen invoice-date range into the
' form's shared print document Pdoc, then shows it in a preview or sends it to the printer. Both
' button handlers check the two date pickers and disable the buttons. They then call PrintInvList
' to fill Pdoc, call Generate, pass Pdoc to PreviewNew, and call Clear so the next run starts from
' an empty document. PrintInvList walks the shared SysVar.TInvoiceTable under a temporary date
' filter, writes one grid row per counted invoice and adds up each money column. At the end it
' removes the filter and moves the table back to its first record.
Imports System
Imports System.Collections.Generic
Imports VB = Microsoft.VisualBasic
Imports VistaDB
Imports VistaDB.Engine
Imports VistaDB.DDA
Imports Alroria.LogImportData
Imports C1.Win.C1FlexGrid
Imports C1.Win.C1Input

Public Class PrInvNumList
   ''' <summary>
   ''' Pdoc is reused by every preview and print run, so it is disposed only here, when the form
   ''' closes.
   ''' </summary>
   Private Sub PrInvNumList_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
      Me.Pdoc.Dispose()
      System.GC.Collect()
   End Sub

   ''' <summary>
   ''' Turns Enter into Tab so the user can step through the date fields and check box with Enter.
   ''' Marking the key handled stops Enter from also being processed as Enter.
   ''' </summary>
   Private Sub PrInvNumList_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
      If e.KeyCode = Keys.Enter Then
         e.Handled = True
         SendKeys.Send("{Tab}")
      End If
   End Sub

   Private Sub PrInvNumList_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
      Me.ToolTip.SetToolTip(Me.btnExit, "Close and Exit Print Invoice List (Closed) by Invoice Date Order Invoice Number")
      Me.ToolTip.SetToolTip(Me.btnPrint, "Print Closed Invoice List by Invoice Date Order Invoice Number directly to Printer")
      Me.ToolTip.SetToolTip(Me.btnPreview, "Preview Closed Invoice List by Invoice Date Order Invoice Number")
      Me.ToolTip.SetToolTip(Me.C1DFromDate, "Print From Invoice Date")
      Me.ToolTip.SetToolTip(Me.C1DToDate, "Print To Invoice Date")
      Me.ToolTip.SetToolTip(Me.ChkBadDebt, "Include Invoices Marked as Bad Debt")

      ' The default range is the 30 days before today through today. For example, if today is Mar
      ' 31, From is Mar 1 and To is Mar 31.
      Me.C1DFromDate.Value = DateAdd(DateInterval.Day, -30, VB.Now.Date)
      Me.C1DToDate.Value = VB.Now.Date
      System.Windows.Forms.Cursor.Current = Cursors.Default
   End Sub

   Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
      Me.Close()
   End Sub

   Private Sub btnPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPreview.Click
      ' Empty pickers are rejected first, because reading Value into a Date below needs a real
      ' date.
      If Me.C1DToDate.ValueIsDbNull Then
         MsgBox("Error in To Invoice Date!", MsgBoxStyle.OkOnly, "TO Invoice Date Validation")
         Exit Sub
      End If
      If Me.C1DFromDate.ValueIsDbNull Then
         MsgBox("Error in From Invoice Date!", MsgBoxStyle.OkOnly, "From Invoice Date Validation")
         Exit Sub
      End If

      Dim dFrDate As Date = Me.C1DFromDate.Value
      Dim dToDate As Date = Me.C1DToDate.Value
      ' Only the date parts are compared, so From equal to To is allowed and gives a single-day
      ' report.
      If dFrDate.Date > dToDate.Date Then
         MsgBox("Error in Invoice Date Range!", MsgBoxStyle.OkOnly, "Invoice Date Range Validation")
         Exit Sub
      End If

      ' The buttons stay disabled while Pdoc is filled and shown, so another click cannot start a
      ' second build on the same document.
      System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
      Me.btnPreview.Enabled = False
      Me.btnExit.Enabled = False
      Me.btnPrint.Enabled = False

      PrintInvList()
      ' Generate must follow PrintInvList, because the header and table only exist in Pdoc after
      ' that call.
      Me.Pdoc.Generate()
      ' The third argument is False here and True in the print handler. Apart from ShowDialog
      ' versus Show, it is the only difference between the two paths.
      Dim previewDialog As New PreviewNew(Me.Pdoc, "Print Invoice List (Closed) by Invoice Date Order Invoice Number", False)
      previewDialog.ShowDialog(Me)
      previewDialog.Dispose()
      ' Clear runs after the dialog closes. Without it, the next run would add a second table to
      ' the same body.
      Me.Pdoc.Clear()
      System.GC.Collect()

      Me.btnPreview.Enabled = True
      Me.btnExit.Enabled = True
      Me.btnPrint.Enabled = True
      System.Windows.Forms.Cursor.Current = Cursors.Default
      dFrDate = Nothing
      dToDate = Nothing
   End Sub

   ''' <summary>
   ''' Follows the same validation and build steps as the preview handler. It passes True to
   ''' PreviewNew and opens it with Show instead of ShowDialog.
   ''' </summary>
   Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
      If Me.C1DToDate.ValueIsDbNull Then
         MsgBox("Error in To Invoice Date!", MsgBoxStyle.OkOnly, "TO Invoice Date Validation")
         Exit Sub
      End If
      If Me.C1DFromDate.ValueIsDbNull Then
         MsgBox("Error in From Invoice Date!", MsgBoxStyle.OkOnly, "From Invoice Date Validation")
         Exit Sub
      End If

      Dim dFrDate As Date = Me.C1DFromDate.Value
      Dim dToDate As Date = Me.C1DToDate.Value
      If dFrDate.Date > dToDate.Date Then
         MsgBox("Error in Invoice Date Range!", MsgBoxStyle.OkOnly, "Invoice Date Range Validation")
         Exit Sub
      End If

      System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
      Me.btnPreview.Enabled = False
      Me.btnExit.Enabled = False
      Me.btnPrint.Enabled = False

      System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
      PrintInvList()
      Me.Pdoc.Generate()
      Dim previewDialog As New PreviewNew(Me.Pdoc, "Print Invoice List (Closed) by Invoice Date Order Invoice Number", True)
      previewDialog.Show(Me)
      previewDialog.Dispose()
      Me.Pdoc.Clear()
      System.GC.Collect()
      Me.Focus()
      System.Windows.Forms.Cursor.Current = Cursors.Default

      Me.btnPreview.Enabled = True
      Me.btnExit.Enabled = True
      Me.btnPrint.Enabled = True
      dFrDate = Nothing
      dToDate = Nothing
   End Sub

#Region "Print Detail"
   ''' <summary>
   ''' Fills Pdoc with a three-column page header and a twelve-column table: a header row, one row
   ''' per counted invoice, a blank separator row, a grand-total row, a spacer row and a summary
   ''' line. It expects both date pickers to hold valid dates, which the callers check first.
   ''' </summary>
   Private Sub PrintInvList()
      Dim iCount As Integer = 0
      ' Slots 1 to 10 hold running totals and slot 0 is unused. The slots are 1 Parts, 2 Labour, 3
      ' SubTot, 4 Gst, 5 Pst, 6 OtherTax1, 7 OtherTax2, 8 Total, 9 OutStand and 10 Supplies.
      Dim arTotal(10) As Double
      Dim tHead As New C1.C1Preview.RenderTable(Me.Pdoc)
      Dim tGrid As New C1.C1Preview.RenderTable(Me.Pdoc)

      Pdoc.PageLayout.PageSettings.Landscape = True
      Pdoc.PageLayout.PageSettings.BottomMargin = ".3in"
      Pdoc.PageLayout.PageSettings.TopMargin = ".3in"
      Pdoc.PageLayout.PageSettings.RightMargin = ".3in"
      Pdoc.PageLayout.PageSettings.LeftMargin = ".3in"
      Pdoc.Style.FontName = "Times New Roman"

      ' Positions the system table on its first record, so the company name below is read from
      ' that record.
      SysVar.TSysValueTable.First()
      '-------------- Set Header
      Pdoc.PageLayout.PageHeader = tHead
      tHead.Cols(0).SizingMode = C1.C1Preview.TableSizingModeEnum.Proportional
      tHead.Cols(1).SizingMode = C1.C1Preview.TableSizingModeEnum.Proportional
      tHead.Cols(2).SizingMode = C1.C1Preview.TableSizingModeEnum.Proportional
      tHead.Style.Spacing.Bottom = "2mm"
      tHead.Cols(0).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Left
      tHead.Cols(1).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Center
      tHead.Cols(2).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Right

      ' Row 0 spans all three header columns, so the company name is centred across the page.
      tHead.Cells(0, 0).SpanCols = 3
      tHead.Cells(0, 0).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Center
      tHead.Cells(0, 0).Text = DBFOpen.GetStrData(SysVar.TSysValueTable, "Company").ToString().Trim()
      tHead.Cells(0, 0).Style.FontSize = 12
      tHead.Cells(0, 0).Style.FontBold = True
      tHead.Cells(0, 0).Style.FontUnderline = True

      tHead.Cells(1, 0).Text = "Date: " & Format(VB.Now.Date, "MMM dd, yyyy")
      tHead.Cells(1, 0).Style.FontSize = 10
      tHead.Cells(1, 0).Style.FontBold = True

      tHead.Cells(1, 1).Text = "INVOICE LIST (CLOSED) BY INVOICE DATE ORDER INVOICE NUMBER"
      tHead.Cells(1, 1).Style.FontSize = 10
      tHead.Cells(1, 1).Style.FontBold = True
      ' [PageNo] and [PageCount] are C1Preview tags that are filled in for each page when the
      ' document is generated.
      tHead.Cells(1, 2).Text = "Page: [PageNo] of  [PageCount]"
      tHead.Cells(1, 2).Style.FontSize = 10
      tHead.Cells(1, 2).Style.FontBold = True

      tHead.Cells(2, 0).SpanCols = 3
      tHead.Cells(2, 0).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Center
      tHead.Cells(2, 0).Text = "From Invoice Date: " & Format(Me.C1DFromDate.Value, "MMM dd, yyyy") & " TO: " & Format(Me.C1DToDate.Value, "MMM dd, yyyy")
      tHead.Cells(2, 0).Style.FontSize = 10
      tHead.Cells(2, 0).Style.FontBold = True

      '-------------- Col Header
      iCount = 0
      ' Marking row 0 as a page-header row group makes the column titles repeat at the top of
      ' every page the table spans.
      tGrid.RowGroups(0, 1).PageHeader = True
      tGrid.Cells(0, 0).Text = "INV. DATE"
      tGrid.Cells(0, 1).Text = "INVOICE"
      tGrid.Cells(0, 2).Text = "PARTS"
      tGrid.Cells(0, 3).Text = IIf(SysFunc.RetIsItUS(), "LABOR", "LABOUR")
      tGrid.Cells(0, 4).Text = "SUB-TOTAL"
      ' The tax heading is looked up for the To date, read from the picker's Text through CDate
      ' rather than from Value.
      tGrid.Cells(0, 5).Text = SysFunc.GetTaxText("GST", CDate(C1DToDate.Text)).ToString().Trim()
      tGrid.Cells(0, 6).Text = SysVar.iPstText.ToString().Trim()
      tGrid.Cells(0, 7).Text = SysVar.iOtherTax1Text.ToString().Trim()
      tGrid.Cells(0, 8).Text = SysVar.iOtherTax2Text.ToString().Trim()
      tGrid.Cells(0, 9).Text = "SUPPLIES"
      tGrid.Cells(0, 10).Text = "TOTAL"
      tGrid.Cells(0, 11).Text = "BALANCE"

      ' The twelve widths line up with header cells 0 to 11 and with the cells filled for each
      ' invoice row.
      tGrid.Cols(0).Width = 0.9
      tGrid.Cols(1).Width = 0.7
      tGrid.Cols(2).Width = 0.9
      tGrid.Cols(3).Width = 0.9
      tGrid.Cols(4).Width = 0.9
      tGrid.Cols(5).Width = 0.8
      tGrid.Cols(6).Width = 0.8
      tGrid.Cols(7).Width = 0.95
      tGrid.Cols(8).Width = 1.05
      tGrid.Cols(9).Width = 0.8
      tGrid.Cols(10).Width = 1.0
      tGrid.Cols(11).Width = 0.9

      tGrid.Rows(0).Style.Font = New Font("TIMES NEW ROMAN", 8, FontStyle.Bold)
      tGrid.Rows(0).Style.TextAlignVert = C1.C1Preview.AlignVertEnum.Center
      tGrid.Rows(0).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Center
      tGrid.Rows(0).Style.BackColor = Color.FromArgb(225, 225, 225)

      tGrid.Cols(2).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Right
      tGrid.Cols(3).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Right
      tGrid.Cols(4).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Right
      tGrid.Cols(5).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Right
      tGrid.Cols(6).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Right
      tGrid.Cols(7).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Right
      tGrid.Cols(8).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Right
      tGrid.Cols(9).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Right
      tGrid.Cols(10).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Right
      tGrid.Cols(11).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Right

      '----------------- Format Row
      iCount = 1
      Dim iX As Long
      For iX = 1 To 10    'Erase Total Array
         arTotal(iX) = 0
      Next

      Dim iInvoice As Long = 0
      Dim bCounted As Boolean
      Dim dDateTo As Date
      Dim dDateFrom As Date

      lblMsg.Visible = True
      lblMsg.Text = "Processing Invoice List..."
      lblMsg.Refresh()
      dDateTo = Me.C1DToDate.Value
      dDateFrom = Me.C1DFromDate.Value

      ' With this index active, rows are visited in that index's order. The lower bound is
      ' formatted with RetDBDateFormat and the upper bound with RetDBDateFormatTime, both from the
      ' date part only. The filter is removed at the end of this method.
      SysVar.TInvoiceTable.ActiveIndex = "INVOICE_INVOICE"
      SysVar.TInvoiceTable.SetFilter("INVDATE >= '" & SysFunc.RetDBDateFormat(dDateFrom.Date) & "' AND INVDATE <= '" & SysFunc.RetDBDateFormatTime(dDateTo.Date) & "'", True)
      SysVar.TInvoiceTable.First()
      Do While (Not SysVar.TInvoiceTable.EndOfTable)
         ' A row is counted unless one of three checks clears it. The first is BadDebt set while
         ' the check box is unchecked. The second is InvStat equal to OPEN after trimming and
         ' uppercasing, so " open " is also skipped. The third is Void set.
         bCounted = True
         If Not Me.ChkBadDebt.Checked Then      'Check Bad Debt
            If DBFOpen.GetBooleanData(SysVar.TInvoiceTable, "BadDebt") Then
               bCounted = False
            End If
         End If

         If DBFOpen.GetStrData(SysVar.TInvoiceTable, "InvStat").ToString().Trim().ToUpper() = "OPEN" Then
            bCounted = False
         End If
         If DBFOpen.GetBooleanData(SysVar.TInvoiceTable, "Void") Then
            bCounted = False
         End If

         If bCounted Then
            iInvoice = DBFOpen.GetInt64Data(SysVar.TInvoiceTable, "Invoice")
            lblMsg.Text = "Processing Invoice: " & iInvoice
            lblMsg.Refresh()
            ' A null InvDate leaves the date cell empty rather than passing a null to Format.
            If Not SysVar.TInvoiceTable.Get("InvDate").IsNull Then
               tGrid.Cells(iCount, 0).Text = Format(SysVar.TInvoiceTable.Get("InvDate").Value, "MMM dd, yyyy")
            End If
            tGrid.Cells(iCount, 1).Text = iInvoice
            ' With this pattern 1234.5 prints as "$1,234.50" and 0 prints as "$0.00", because the
            ' last digits are forced by 0.
            tGrid.Cells(iCount, 2).Text = Format(DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "Parts"), "$###,###,##0.00")
            tGrid.Cells(iCount, 3).Text = Format(DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "Labour"), "$###,###,##0.00")
            tGrid.Cells(iCount, 4).Text = Format(DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "SubTot"), "$###,###,##0.00")
            tGrid.Cells(iCount, 5).Text = Format(DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "Gst"), "$###,###,##0.00")
            tGrid.Cells(iCount, 6).Text = Format(DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "Pst"), "$###,###,##0.00")
            tGrid.Cells(iCount, 7).Text = Format(DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "OtherTax1"), "$###,###,##0.00")
            tGrid.Cells(iCount, 8).Text = Format(DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "OtherTax2"), "$###,###,##0.00")
            tGrid.Cells(iCount, 9).Text = Format(DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "Supplies"), "$###,###,##0.00")
            tGrid.Cells(iCount, 10).Text = Format(DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "Total"), "$###,###,##0.00")
            tGrid.Cells(iCount, 11).Text = Format(DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "Outstand"), "$###,###,##0.00")

            ' Detail rows get a regular 8-point font. The title and grand-total rows use bold.
            tGrid.Rows(iCount).Style.Font = New Font("TIMES NEW ROMAN", 8, FontStyle.Regular)

            'Sum Total
            arTotal(1) = arTotal(1) + DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "Parts")
            arTotal(2) = arTotal(2) + DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "Labour")
            arTotal(3) = arTotal(3) + DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "SubTot")
            arTotal(4) = arTotal(4) + DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "Gst")
            arTotal(5) = arTotal(5) + DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "Pst")
            arTotal(6) = arTotal(6) + DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "OtherTax1")
            arTotal(7) = arTotal(7) + DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "OtherTax2")
            arTotal(8) = arTotal(8) + DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "Total")
            arTotal(9) = arTotal(9) + DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "OutStand")
            ' Supplies is stored in slot 10 although its column is 9. The grand-total row maps the
            ' slots back to column order.
            arTotal(10) = arTotal(10) + DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "Supplies")
            ' iCount advances only for counted rows, so after the loop it points at the first
            ' unused row.
            iCount = iCount + 1
         End If
         SysVar.TInvoiceTable.Next()
      Loop

      ' That unused row is left blank and spans all twelve columns as a separator. If no invoice
      ' is counted, it is row 1 and every total prints as $0.00.
      tGrid.Cells(iCount, 0).SpanCols = 12

      'Grand Total
      iCount = iCount + 1
      tGrid.Rows(iCount).Style.Font = New Font("TIMES NEW ROMAN", 8, FontStyle.Bold)

      ' The label spans the date and invoice columns, so the money totals line up under their
      ' columns from column 2 onward.
      tGrid.Cells(iCount, 0).SpanCols = 2
      tGrid.Cells(iCount, 0).Text = " GRAND TOTALS:"
      tGrid.Cells(iCount, 2).Text = Format(arTotal(1), "$###,###,##0.00")
      tGrid.Cells(iCount, 3).Text = Format(arTotal(2), "$###,###,##0.00")
      tGrid.Cells(iCount, 4).Text = Format(arTotal(3), "$###,###,##0.00")
      tGrid.Cells(iCount, 5).Text = Format(arTotal(4), "$###,###,##0.00")
      tGrid.Cells(iCount, 6).Text = Format(arTotal(5), "$###,###,##0.00")
      tGrid.Cells(iCount, 7).Text = Format(arTotal(6), "$###,###,##0.00")
      tGrid.Cells(iCount, 8).Text = Format(arTotal(7), "$###,###,##0.00")
      ' Column 9 (Supplies) takes slot 10, and columns 10 and 11 take slots 8 (Total) and 9
      ' (OutStand).
      tGrid.Cells(iCount, 9).Text = Format(arTotal(10), "$###,###,##0.00")
      tGrid.Cells(iCount, 10).Text = Format(arTotal(8), "$###,###,##0.00")
      tGrid.Cells(iCount, 11).Text = Format(arTotal(9), "$###,###,##0.00")

      iCount = iCount + 1
      ' Writing blank text creates an empty spacer row between the grand totals and the summary
      ' line.
      tGrid.Cells(iCount, 0).Text = "  "
      tGrid.Cells(iCount, 2).Text = "  "

      iCount = iCount + 1
      tGrid.Rows(iCount).Style.Font = New Font("TIMES NEW ROMAN", 10, FontStyle.Bold)
      tGrid.Cells(iCount, 0).SpanCols = 12
      ' Total paid is derived as Total minus Outstand. For example, 1,000.00 invoiced with 250.00
      ' outstanding prints TOTAL PAID: $750.00 and BALANCE: $250.00.
      tGrid.Cells(iCount, 0).Text = "TOTAL INVOICED: " & Format(arTotal(8), "$###,###,##0.00") & _
            "        TOTAL PAID: " & Format(arTotal(8) - arTotal(9), "$###,###,##0.00") & _
            "              BALANCE: " & Format(arTotal(9), "$###,###,##0.00")

      tGrid.CellStyle.FontSize = 9

      tGrid.CellStyle.Padding.All = "1mm"
      ' The same 1pt black line is used for the outer border and for all inner grid lines.
      tGrid.Style.Borders.All = New C1.C1Preview.LineDef("1pt", Color.Black)
      tGrid.Style.GridLines.All = New C1.C1Preview.LineDef("1pt", Color.Black)
      tGrid.Style.GridLines.Horz = New C1.C1Preview.LineDef("1pt", Color.Black)
      tGrid.Style.GridLines.Vert = New C1.C1Preview.LineDef("1pt", Color.Black)

      ' Exactly one table is added to the body per call. Running again without Clear would stack
      ' tables.
      Me.Pdoc.Body.Children.Add(tGrid)

      tGrid = Nothing
      tHead = Nothing
      iCount = 0
      arTotal = Nothing
      dDateTo = Nothing
      dDateFrom = Nothing
      iInvoice = Nothing
      iX = Nothing
      bCounted = Nothing
      lblMsg.Visible = False
      ' Removes the date filter set above and moves back to the first record, so the shared table
      ' is no longer limited to this report's range.
      SysVar.TInvoiceTable.ResetFilter()
      SysVar.TInvoiceTable.First()
      System.GC.Collect()
   End Sub
#End Region

End Class
