' Lets the user choose a due-date range, an optional customer code and whether to include bad-debt
' invoices, then builds a landscape C1 print document that lists invoices grouped by customer,
' with customer totals and grand totals. The Preview and Print handlers check the dates, disable
' the buttons, call PrintInvListDue to fill Pdoc, generate it, hand it to PreviewNew, and then
' clear Pdoc for the next run. The customer field opens the LookCust dialog on F5 or double-click
' and is checked against SysVar.TCustomerTable when it is validated. The report filters and
' positions the shared SysVar.TInvoiceTable and removes its filter when it finishes.
Imports C1.Win.C1Input
Imports C1.C1Preview
Imports System.ComponentModel

Public Class PrInvByDueDate

  ''' <summary>
  ''' Opens the customer lookup dialog, passing the current field text. The dialog hands its choice
  ''' back through the shared SysVar.iStrData, which is set to a single space first so an earlier
  ''' result is not carried over. The field is updated only when the dialog returns OK.
  ''' </summary>
  Private Sub LookCustomer()

    SysVar.iStrData = " "
    Dim NewLookUp As New LookCust(Me.txtCust_Code.Text.ToString, "CUSTID")
    If NewLookUp.ShowDialog() = Windows.Forms.DialogResult.OK Then

      Me.txtCust_Code.Text = SysVar.iStrData.ToString

    End If
    NewLookUp.Dispose()

  End Sub
  ''' <summary>
  ''' Pdoc is disposed when the form closes, so it cannot be used again after this point.
  ''' </summary>
  Private Sub PrInvByDueDate_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
    Pdoc.Dispose()
    System.GC.Collect()
  End Sub

  ''' <summary>
  ''' Turns Enter into Tab so the user moves from field to field with Enter; Handled stops any other
  ''' processing of the key.
  ''' </summary>
  Private Sub PrInvByDueDate_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

    If e.KeyCode = Keys.Enter Then
      e.Handled = True
      SendKeys.Send("{Tab}")
    End If
  End Sub

  ''' <summary>
  ''' Sets the default range to the 30 days ending today, so with today as day D the From date is D
  ''' minus 30. The customer field starts empty, which means all customers.
  ''' </summary>
  Private Sub PrInvByDueDate_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

    Me.ToolTip.SetToolTip(Me.btnExit, "Close and Exit Print Invoice List by Invoice Due Date")
    Me.ToolTip.SetToolTip(Me.btnPrint, "Print Invoice List by Invoice Due Date directly to Printer")
    Me.ToolTip.SetToolTip(Me.btnPreview, "Preview Invoice List by Invoice Due Date")
    Me.ToolTip.SetToolTip(Me.C1DFromDate, "Print From Invoice due Date")
    Me.ToolTip.SetToolTip(Me.C1DToDate, "Print To Invoice Due Date")
    Me.ToolTip.SetToolTip(Me.ChkBadDebt, "Include Invoices Marked as Bad Debt")
    Me.ToolTip.SetToolTip(Me.txtCust_Code, "Enter Customer Code - Press F5 or Double Click to Search / Browse Customer File")

    Me.txtCust_Code.Clear()
    Me.txtCust_Code.CharacterCasing = CharacterCasing.Upper

    Me.C1DFromDate.Value = DateAdd(DateInterval.Day, -30, Now.Date)
    Me.C1DToDate.Value = Now.Date
    Cursor.Current = Cursors.Default

  End Sub

  Private Sub btnExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnExit.Click

    Me.Close()

  End Sub

  ''' <summary>
  ''' Checks the To date for null first, then the From date, then the range. The range test compares
  ''' only the date parts, so equal days pass whatever the time. The buttons stay disabled until the
  ''' preview dialog closes. Pdoc.Clear is needed because each PrintInvListDue call adds a new table
  ''' to the body, and without it the next run would show the old table as well.
  ''' </summary>
  Private Sub btnPreview_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPreview.Click
    Dim FDate As Date
    Dim TDate As Date

    If Me.C1DToDate.ValueIsDbNull = True Then
      MsgBox("Error in To Invoice due Date!", MsgBoxStyle.OkOnly, "TO Invoice due Date Validation")
      Exit Sub
    End If
    If Me.C1DFromDate.ValueIsDbNull = True Then
      MsgBox("Error in From Invoice due Date!", MsgBoxStyle.OkOnly, "From Invoice due Date Validation")
      Exit Sub
    End If

    FDate = Me.C1DFromDate.Value
    TDate = Me.C1DToDate.Value

    If FDate.Date > TDate.Date Then
      MsgBox("Error in Invoice due Date Range!", MsgBoxStyle.OkOnly, "Invoice due Date Range Validation")
      Exit Sub
    End If

    Cursor.Current = Cursors.WaitCursor
    Me.btnPreview.Enabled = False
    Me.btnExit.Enabled = False
    Me.btnPrint.Enabled = False

    Me.PrintInvListDue()
    Me.Pdoc.Generate()
    Dim NewPreview As New PreviewNew(Me.Pdoc, "Invoice List by Invoice Due Date", False)
    NewPreview.ShowDialog(Me)
    NewPreview.Dispose()
    Me.Pdoc.Clear()
    System.GC.Collect()

    Me.btnPreview.Enabled = True
    Me.btnExit.Enabled = True
    Me.btnPrint.Enabled = True
    Cursor.Current = Cursors.Default

    FDate = Nothing
    TDate = Nothing

  End Sub

  ''' <summary>
  ''' Runs the same checks as btnPreview_Click. It differs in passing True as the third PreviewNew
  ''' argument and in calling Show instead of ShowDialog, before it clears Pdoc and re-enables the
  ''' buttons.
  ''' </summary>
  Private Sub btnPrint_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPrint.Click

    Dim FDate As Date
    Dim TDate As Date

    If Me.C1DToDate.ValueIsDbNull = True Then
      MsgBox("Error in To Invoice due Date!", MsgBoxStyle.OkOnly, "TO Invoice due Date Validation")
      Exit Sub
    End If
    If Me.C1DFromDate.ValueIsDbNull = True Then
      MsgBox("Error in From Invoice Due Date!", MsgBoxStyle.OkOnly, "From Invoice due Date Validation")
      Exit Sub
    End If

    FDate = Me.C1DFromDate.Value
    TDate = Me.C1DToDate.Value

    If FDate.Date > TDate.Date Then
      MsgBox("Error in Invoice Due Date Range!", MsgBoxStyle.OkOnly, "Invoice Due Date Range Validation")
      Exit Sub
    End If
    Cursor.Current = Cursors.WaitCursor
    Me.btnPreview.Enabled = False
    Me.btnExit.Enabled = False
    Me.btnPrint.Enabled = False
    Cursor.Current = Cursors.WaitCursor

    Me.PrintInvListDue()
    Me.Pdoc.Generate()
    Dim NewPreview As New PreviewNew(Me.Pdoc, "Invoice List by Invoice Due Date", True)
    NewPreview.Show(Me)
    NewPreview.Dispose()
    Me.Pdoc.Clear()
    System.GC.Collect()
    Me.Focus()
    Cursor.Current = Cursors.Default
    Me.btnPreview.Enabled = True
    Me.btnExit.Enabled = True
    Me.btnPrint.Enabled = True

    FDate = Nothing
    TDate = Nothing
  End Sub

  ''' <summary>
  ''' Double-clicking the customer field opens the lookup, the same as F5.
  ''' </summary>
  Private Sub txtCust_Code_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCust_Code.DoubleClick

    Me.LookCustomer()

  End Sub

  ''' <summary>
  ''' F5 in the customer field opens the lookup; Handled keeps the key from being processed further.
  ''' </summary>
  Private Sub txtCust_Code_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCust_Code.KeyDown

    If e.KeyCode = Keys.F5 Then
      e.Handled = True
      Me.LookCustomer()
    End If

  End Sub

  ''' <summary>
  ''' An empty code is accepted and only clears the name label. A non-empty code is trimmed,
  ''' uppercased and padded to 20 characters with FillInSpace before the Find, the same padding
  ''' PrintInvListDue uses. On a match the company name is shown. Otherwise the field is cleared and
  ''' e.Cancel keeps the focus in it.
  ''' </summary>
  Private Sub txtCust_Code_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtCust_Code.Validating
    Dim CCode As String

    CCode = Me.txtCust_Code.Text.ToString.ToUpper.Trim
    Me.lblCustName.ResetText()

    If CCode.ToString.Length > 0 Then
      If CCode.ToString.Length < 20 Then
        CCode = SysFunc.FillInSpace(CCode.ToString, 20)
      End If
      If SysVar.TCustomerTable.Find("CUST_ID:" & SysFunc.PrepareStr(CCode.ToString), "CUSTOMER_CUSTID", False, False) = True Then

        Me.lblCustName.Text = DBFOpen.GetStrData(SysVar.TCustomerTable, "Company").ToString.Trim
      Else

        MsgBox("Customer Code NOT on File.", MsgBoxStyle.Critical, "Customer Code Validation")
        Me.txtCust_Code.Clear()
        e.Cancel = True
      End If
    End If
    CCode = Nothing

  End Sub

  ''' <summary>
  ''' Adds the report to Pdoc. The page header r1 holds the company, date, page and range lines. The
  ''' body table tr11 has a repeating column-heading row and then, per customer, a heading row, the
  ''' invoice rows and a totals row, followed by grand totals. The caller must call Generate and
  ''' later Clear.
  ''' </summary>
  Private Sub PrintInvListDue()
    Dim LastInvNo As Long
    Dim NoLines As Int32
    Dim CurrCustName As String
    Dim CurrCust As String
    Dim KeyStr As String
    ' Each array has slots 0 to 6; only 1 to 6 are used, for parts, labour, subtotal, supplies,
    ' total and outstanding, in that order.
    Dim CustTotals(6) As Double
    Dim GrandTotals(6) As Double
    Dim ThereAreTot As Boolean
    Dim IsOK As Boolean

    NoLines = 0
    CurrCustName = ""
    CurrCust = ""
    KeyStr = ""

    ' A non-empty code is padded to 20 characters, the width also used by the customer validation,
    ' before it goes into the invoice filter.
    CurrCust = (Me.txtCust_Code.Text.ToString.Trim)
    If CurrCust.ToString.Length > 0 Then
      If CurrCust.ToString.Length < 20 Then
        CurrCust = SysFunc.FillInSpace(CurrCust.ToString, 20)
      End If
    End If

    ' BUILDING REPORT
    Dim r1 As New RenderTable(Pdoc)
    Dim tr11 As New RenderTable(Pdoc)

    '====================================================
    Pdoc.PageLayout.PageSettings.Landscape = True

    ' SETTING UP MARGINS
    Pdoc.PageLayout.PageSettings.BottomMargin = ".3in"
    Pdoc.PageLayout.PageSettings.TopMargin = ".3in"

    Pdoc.PageLayout.PageSettings.RightMargin = ".3in"
    Pdoc.PageLayout.PageSettings.LeftMargin = ".3in"
    '=================================================

    ' setting document font
    Pdoc.Style.FontName = "Times New Roman"
    ' Moves the system-values table to its first record so the heading reads the company name from
    ' it.
    SysVar.TSysValueTable.First()

    ' set the local header of the document
    Pdoc.PageLayout.PageHeader = r1

    r1.Cols(0).SizingMode = TableSizingModeEnum.Auto
    r1.Cols(1).SizingMode = TableSizingModeEnum.Auto
    r1.Cols(2).SizingMode = TableSizingModeEnum.Auto

    r1.Style.Spacing.Bottom = "2mm"

    r1.Cols(0).Style.TextAlignHorz = AlignHorzEnum.Left
    r1.Cols(1).Style.TextAlignHorz = AlignHorzEnum.Center
    r1.Cols(2).Style.TextAlignHorz = AlignHorzEnum.Right

    ' PRINT HEADING SECTION ======================================================

    r1.Cells(0, 0).SpanCols = 3
    r1.Cells(0, 0).Style.TextAlignHorz = AlignHorzEnum.Center
    r1.Cells(0, 0).Text = DBFOpen.GetStrData(SysVar.TSysValueTable, "Company").ToString.Trim
    r1.Cells(0, 0).Style.FontSize = 12
    r1.Cells(0, 0).Style.FontBold = True
    r1.Cells(0, 0).Style.FontUnderline = True

    r1.Cells(1, 0).Text = "Date: " & Format(Now.Date, "MMM dd, yyyy")
    r1.Cells(1, 0).Style.FontSize = 10
    r1.Cells(1, 0).Style.FontBold = True

    r1.Cells(1, 1).Text = "INVOICE LIST BY INVOICE DUE DATE"
    r1.Cells(1, 1).Style.FontSize = 10
    r1.Cells(1, 1).Style.FontBold = True

    ' [PageNo] and [PageCount] are C1Preview tags that are replaced with the real page numbers
    ' when the document is generated.
    r1.Cells(1, 2).Text = "Page: [PageNo] of  [PageCount]"
    r1.Cells(1, 2).Style.FontSize = 10
    r1.Cells(1, 2).Style.FontBold = True


    r1.Cells(2, 0).SpanCols = 3
    r1.Cells(2, 0).Style.TextAlignHorz = AlignHorzEnum.Center
    ' Reads the date controls directly; the callers have already rejected null values and a
    ' reversed range.
    r1.Cells(2, 0).Text = "From Invoice Due Date: " & Format(Me.C1DFromDate.Value, "MMM dd, yyyy") & " TO: " & Format(Me.C1DToDate.Value, "MMM dd, yyyy")
    r1.Cells(2, 0).Style.FontSize = 10
    r1.Cells(2, 0).Style.FontBold = True

    ' END OF PRINT HEADING SECTION ==================================================

    NoLines = 0


    ' Marks row 0 as a page-header row group, so the column headings repeat at the top of every
    ' page.
    tr11.RowGroups(0, 1).PageHeader = True

    tr11.Cells(0, 0).Text = "DUE DATE"
    tr11.Cells(0, 1).Text = "INVOICE"
    tr11.Cells(0, 2).Text = "INV. DATE"
    tr11.Cells(0, 3).Text = "PARTS"

    ' The heading spelling follows SysFunc.RetIsItUS.
    tr11.Cells(0, 4).Text = IIf(SysFunc.RetIsItUS = True, "LABOR", "LABOUR")

    tr11.Cells(0, 5).Text = "SUB-TOTAL"
    tr11.Cells(0, 6).Text = "SUPPLIES"
    tr11.Cells(0, 7).Text = "TOTAL"
    tr11.Cells(0, 8).Text = "BALANCE"

    tr11.Cols(0).Width = 1.0
    tr11.Cols(1).Width = 0.9
    tr11.Cols(2).Width = 1.0
    tr11.Cols(3).Width = 1.1
    tr11.Cols(4).Width = 1.1
    tr11.Cols(5).Width = 1.1
    tr11.Cols(6).Width = 1.1
    tr11.Cols(7).Width = 1.1
    tr11.Cols(8).Width = 1.1

    tr11.Rows(0).Style.Font = New Font("TIMES NEW ROMAN", 8, FontStyle.Bold)
    tr11.Rows(0).Style.TextAlignVert = AlignVertEnum.Center
    tr11.Rows(0).Style.TextAlignHorz = AlignHorzEnum.Center
    tr11.Rows(0).Style.BackColor = Color.FromArgb(225, 225, 225)

    tr11.Cols(3).Style.TextAlignHorz = AlignHorzEnum.Right
    tr11.Cols(4).Style.TextAlignHorz = AlignHorzEnum.Right
    tr11.Cols(5).Style.TextAlignHorz = AlignHorzEnum.Right
    tr11.Cols(6).Style.TextAlignHorz = AlignHorzEnum.Right
    tr11.Cols(7).Style.TextAlignHorz = AlignHorzEnum.Right
    tr11.Cols(8).Style.TextAlignHorz = AlignHorzEnum.Right

    '========================
    ' ======================================================================

    NoLines = 1

    Dim CustFDate, CustTDate As Date

    Dim ForOS As Int64
    LastInvNo = 0


    ' Only slots 1 to 6 are reset, since slot 0 is never read.
    For ForOS = 1 To 6
      GrandTotals(ForOS) = 0.0
    Next


    lblMsg.Visible = True
    lblMsg.Text = "Processing Invoice List..."
    lblMsg.Refresh()

    CustTDate = Me.C1DToDate.Value
    CustFDate = Me.C1DFromDate.Value

    ' The From bound is formatted with RetDBDateFormat and the To bound with RetDBDateFormatTime.
    ' When a customer code is given, the filter also limits CUST_ID to that code.
    SysVar.TInvoiceTable.ActiveIndex = "INVOICE_CUSTDUE"
    If CurrCust.ToString.Trim.Length > 0 Then
      SysVar.TInvoiceTable.SetFilter("(DUEDATE >= '" & SysFunc.RetDBDateFormat(CustFDate.Date) & "' AND DUEDATE <= '" & SysFunc.RetDBDateFormatTime(CustTDate.Date) & "') AND CUST_ID = " & SysFunc.PrepareStr(CurrCust.ToString), True)
    Else
      SysVar.TInvoiceTable.SetFilter("DUEDATE >= '" & SysFunc.RetDBDateFormat(CustFDate.Date) & "' AND DUEDATE <= '" & SysFunc.RetDBDateFormatTime(CustTDate.Date) & "'", True)
    End If

    ' The grouping below treats each run of consecutive records with the same Cust_Id as one
    ' customer, so it depends on this index returning each customer's invoices together.
    SysVar.TInvoiceTable.ActiveIndex = "INVOICE_CUSTDUE"
    SysVar.TInvoiceTable.First()


    ' Each pass of the outer loop handles one customer group. The inner loop reads records until
    ' Cust_Id, compared trimmed, changes or the table ends.
    While SysVar.TInvoiceTable.EndOfTable = False


      For ForOS = 1 To 6
        CustTotals(ForOS) = 0.0
      Next

      ThereAreTot = False
      CurrCustName = DBFOpen.GetStrData(SysVar.TInvoiceTable, "Cust_Id").ToString

      While ((DBFOpen.GetStrData(SysVar.TInvoiceTable, "Cust_Id").ToString.Trim = CurrCustName.ToString.Trim) And SysVar.TInvoiceTable.EndOfTable = False)
        ' CHECKING ON VOID

        IsOK = True

        ' Bad-debt invoices are skipped unless the box is checked, and void invoices are always
        ' skipped. Skipped records still advance through the Next at the end of the inner loop.
        If ChkBadDebt.Checked = False Then
          If DBFOpen.GetBooleanData(SysVar.TInvoiceTable, "BadDebt") = True Then
            IsOK = False
          End If
        End If

        If DBFOpen.GetBooleanData(SysVar.TInvoiceTable, "Void") = True Then
          IsOK = False
        End If


        If IsOK = True Then

          LastInvNo = DBFOpen.GetInt64Data(SysVar.TInvoiceTable, "Invoice")

          ' The customer heading row is written only at the first included invoice, so a customer
          ' whose invoices are all skipped gets no heading and no totals. If the customer is not
          ' in the customer table, the heading text stays empty.
          If ThereAreTot = False Then
            ThereAreTot = True
            lblMsg.Text = "Processing Customer: " & CurrCustName.ToString.Trim
            lblMsg.Refresh()
            tr11.Cells(NoLines, 0).Style.Font = New Font("TIMES NEW ROMAN", 9, FontStyle.Bold)
            tr11.Rows(NoLines).Style.BackColor = Color.FromArgb(225, 225, 225)
            tr11.Cells(NoLines, 0).SpanCols = 8
            KeyStr = ""
            If SysVar.TCustomerTable.Find("CUST_ID:" & SysFunc.PrepareStr(CurrCustName.ToString), "CUSTOMER_CUSTID", False, False) = True Then
              KeyStr = DBFOpen.GetStrData(SysVar.TCustomerTable, "Company").ToString.Trim & "  " & CurrCustName.ToString.Trim
            End If
            tr11.Cells(NoLines, 0).Text = KeyStr.ToString

            NoLines = NoLines + 1
          End If


          ' A null due date or invoice date prints as a blank cell instead of a formatted date.
          If SysVar.TInvoiceTable.Get("DueDate").IsNull = True Then
            tr11.Cells(NoLines, 0).Text = " "
          Else
            tr11.Cells(NoLines, 0).Text = Format(SysVar.TInvoiceTable.Get("DueDate").Value, "MMM dd, yyyy")
          End If
          tr11.Cells(NoLines, 1).Text = CStr(LastInvNo)

          If SysVar.TInvoiceTable.Get("InvDate").IsNull = True Then
            tr11.Cells(NoLines, 2).Text = " "
          Else
            tr11.Cells(NoLines, 2).Text = Format(SysVar.TInvoiceTable.Get("InvDate").Value, "MMM dd, yyyy")
          End If
          tr11.Cells(NoLines, 3).Text = Format(DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "Parts"), "$###,###,##0.00")
          tr11.Cells(NoLines, 4).Text = Format(DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "Labour"), "$###,###,##0.00")
          tr11.Cells(NoLines, 5).Text = Format(DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "SubTot"), "$###,###,##0.00")
          tr11.Cells(NoLines, 6).Text = Format(DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "Supplies"), "$###,###,##0.00")
          tr11.Cells(NoLines, 7).Text = Format(DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "Total"), "$###,###,##0.00")
          tr11.Cells(NoLines, 8).Text = Format(DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "Outstand"), "$###,###,##0.00")

          tr11.Rows(NoLines).Style.Font = New Font("TIMES NEW ROMAN", 8, FontStyle.Regular)

          ' STORE TOTALS

          CustTotals(1) = CustTotals(1) + DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "Parts")
          CustTotals(2) = CustTotals(2) + DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "Labour")
          CustTotals(3) = CustTotals(3) + DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "SubTot")
          CustTotals(4) = CustTotals(4) + DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "Supplies")
          CustTotals(5) = CustTotals(5) + DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "Total")
          CustTotals(6) = CustTotals(6) + DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "OutStand")

          For ForOS = 1 To 6
            CustTotals(ForOS) = Math.Round(CustTotals(ForOS), 2)
          Next


          '''''''''''''' ENDING OF CHECKING


          NoLines = NoLines + 1

        End If
        SysVar.TInvoiceTable.Next()
      End While

      ' TOTALS
      If ThereAreTot = True Then
        ' After each customer come a blank spacer row, the totals row with its label spanning the
        ' first two columns, and a shaded blank row. A customer with two included invoices
        ' starting at row 1 therefore fills rows 1 to 6: the heading, the invoices in rows 2 and
        ' 3, the spacer in 4, the totals in 5 and the shaded row in 6.
        tr11.Cells(NoLines, 0).SpanCols = 11
        NoLines = NoLines + 1
        tr11.Cells(NoLines, 0).SpanCols = 2
        tr11.Rows(NoLines).Style.Font = New Font("TIMES NEW ROMAN", 8, FontStyle.Bold)
        tr11.Cells(NoLines, 0).Text = " CUSTOMER TOTALS:"
        tr11.Cells(NoLines, 3).Text = Format(CustTotals(1), "$###,###,##0.00")
        tr11.Cells(NoLines, 4).Text = Format(CustTotals(2), "$###,###,##0.00")
        tr11.Cells(NoLines, 5).Text = Format(CustTotals(3), "$###,###,##0.00")
        tr11.Cells(NoLines, 6).Text = Format(CustTotals(4), "$###,###,##0.00")
        tr11.Cells(NoLines, 7).Text = Format(CustTotals(5), "$###,###,##0.00")
        tr11.Cells(NoLines, 8).Text = Format(CustTotals(6), "$###,###,##0.00")
        NoLines = NoLines + 1

        For ForOS = 1 To 6
          GrandTotals(ForOS) = GrandTotals(ForOS) + CustTotals(ForOS)
          GrandTotals(ForOS) = Math.Round(GrandTotals(ForOS), 2)
        Next

        ' ======================================================================  
        tr11.Rows(NoLines).Style.BackColor = Color.FromArgb(225, 225, 225)
        NoLines = NoLines + 1
        ' ======================================================================
        ThereAreTot = False
      End If

      ' With a customer code the filter already holds only that customer, so the loop stops after
      ' the first group.
      If CurrCust.ToString.Trim.Length > 0 Then
        Exit While
      End If
    End While

    ' The grand totals row is always written, and shows zeros when no invoice matched.
    tr11.Cells(NoLines, 0).SpanCols = 8
    NoLines = NoLines + 1
    tr11.Rows(NoLines).Style.Font = New Font("TIMES NEW ROMAN", 8, FontStyle.Bold)
    tr11.Cells(NoLines, 0).SpanCols = 2
    tr11.Cells(NoLines, 0).Text = " GRAND TOTALS:"
    tr11.Cells(NoLines, 3).Text = Format(GrandTotals(1), "$###,###,##0.00")
    tr11.Cells(NoLines, 4).Text = Format(GrandTotals(2), "$###,###,##0.00")
    tr11.Cells(NoLines, 5).Text = Format(GrandTotals(3), "$###,###,##0.00")
    tr11.Cells(NoLines, 6).Text = Format(GrandTotals(4), "$###,###,##0.00")
    tr11.Cells(NoLines, 7).Text = Format(GrandTotals(5), "$###,###,##0.00")
    tr11.Cells(NoLines, 8).Text = Format(GrandTotals(6), "$###,###,##0.00")
    NoLines = NoLines + 1

    ' Font size, padding, borders and grid lines are applied to the whole table after its rows are
    ' filled.
    tr11.CellStyle.FontSize = 9
    tr11.CellStyle.Padding.All = "1mm"
    tr11.Style.Borders.All = New LineDef("1pt", Color.Black)
    tr11.Style.GridLines.All = New LineDef("1pt", Color.Black)
    tr11.Style.GridLines.Horz = New LineDef("1pt", Color.Black)
    tr11.Style.GridLines.Vert = New LineDef("1pt", Color.Black)

    ' Only tr11 is added to the body; r1 is already attached as the page header.
    Pdoc.Body.Children.Add(tr11)
    tr11 = Nothing
    r1 = Nothing

    '''''''''''''''  END OF MAIN REPORT GENERATE CODES
    NoLines = 0
    CurrCustName = Nothing
    CurrCust = Nothing
    KeyStr = Nothing
    CustTotals = Nothing
    GrandTotals = Nothing
    LastInvNo = 0
    ForOS = 0
    CustFDate = Nothing
    CustTDate = Nothing
    ThereAreTot = False
    IsOK = False

    Me.lblMsg.Visible = False

    ' Removing the filter restores the full record set of the shared invoice table for other code.
    ' The active index stays INVOICE_CUSTDUE.
    SysVar.TInvoiceTable.ResetFilter()
    System.GC.Collect()

  End Sub

End Class
