' Builds a portrait report of truck records whose MVDATE falls in a chosen date range, optionally
' narrowed to one customer and one unit. The report is shown in PreviewNew either as a dialog
' (Preview) or modeless (Print). Both buttons validate the two date pickers, disable the three
' buttons, and call PrintMVList to fill the form-level Pdoc document. They then generate Pdoc,
' hand it to PreviewNew, clear it, and re-enable the buttons. PrintMVList filters the shared
' SysVar.TTruckTable, walks it to fill a detail table, then resets the filter; it also moves the
' record positions of the shared system-value and customer tables. The customer code box is filled
' through the LookCust search (F5 or double click) and checked against the customer table when
' focus leaves it.
Imports System.ComponentModel
Imports C1.C1Preview

Public Class PrMvDecInv

  ''' <summary>
  ''' Runs the customer search dialog, seeded with the current box text and "CUSTID". The chosen
  ''' code comes back through the shared SysVar.iStrData rather than a return value, and is copied
  ''' into the box only when the dialog ends with OK.
  ''' </summary>
  Private Sub LookCustomer()
    'F5 for Customer Code Look Up   ***************************************
    Dim iForm As LookCust

    ' Cleared first because the result is read from this shared variable, which could otherwise
    ' still hold a value from an earlier lookup.
    SysVar.iStrData = " " 'Clear Anything that may be in it...
    iForm = New LookCust(txtCust_Code.Text.ToString, "CUSTID") 'Goes to Screen formLook.vb - Look-up Procedures
    If iForm.ShowDialog = Windows.Forms.DialogResult.OK Then
      'Return to this Screen...
      'i.e. SysVar.iStrData
      txtCust_Code.Text = SysVar.iStrData.ToString
    End If
    ' Forms shown with ShowDialog are not disposed when they close, so this is done explicitly.
    iForm.Dispose()
  End Sub

  ''' <summary>
  ''' Pdoc is reused by every Preview and Print run, so it is disposed only here, when the form
  ''' itself closes.
  ''' </summary>
  Private Sub PrMvDecInv_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
    'BEFORE CLOSING FORM... 
    'Solves Task Running in Memory after Close...
    Pdoc.Dispose()
    System.GC.Collect() 'force garbage collection
  End Sub

  ''' <summary>
  ''' Turns Enter into Tab so data entry moves from field to field. The form receives keys typed in
  ''' child controls only when its KeyPreview is on.
  ''' </summary>
  Private Sub PrMvDecInv_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
    If e.KeyCode = Keys.Enter Then
      e.Handled = True
      SendKeys.Send("{Tab}") 'Simulate tab key press
    End If
  End Sub

  Private Sub PrMvDecInv_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
    ToolTip.SetToolTip(btnExit, "Close and Exit Print Reminder / MV Decal Expiry List")
    ToolTip.SetToolTip(btnPrint, "Print Reminder / MV Decal Expiry List directly to Printer")
    ToolTip.SetToolTip(btnPreview, "Preview Reminder / MV Decal Expiry List")
    ToolTip.SetToolTip(C1DFromDate, "Print From Reminder / MV Expiry Date")
    ToolTip.SetToolTip(C1DToDate, "Print To Reminder / MV Expiry Date")
    ToolTip.SetToolTip(txtUnitNo, "Enter Unit Number to print only")
    ToolTip.SetToolTip(txtCust_Code, "Enter Customer Code - Press F5 or Double Click to Search / Browse Customer File")
    '
    txtCust_Code.Clear()
    txtUnitNo.Clear()
    ' The default range covers the 30 days before today through today, both ends included.
    C1DFromDate.Value = DateAdd(DateInterval.Day, -30, Now.Date) '30 Days before
    C1DToDate.Value = Now.Date 'Today  

    Cursor.Current = Cursors.Default
  End Sub

  Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
    Me.Close()
  End Sub

  Private Sub btnPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPreview.Click
    ' Both pickers must hold a value, and the from-date must not be later than the to-date. Only
    ' the date parts are compared, so equal dates are allowed and select a single day.
    If C1DToDate.ValueIsDbNull Then
      MsgBox("Error in To Reminder / MV Expiry Date!", MsgBoxStyle.OkOnly, "TO Reminder / MV Expiry Date Validation")
      Exit Sub
    End If
    If C1DFromDate.ValueIsDbNull Then
      MsgBox("Error in From Reminder / MV Expiry Date!", MsgBoxStyle.OkOnly, "From Reminder / MV Expiry Date Validation")
      Exit Sub
    End If
    Dim dteFrom As Date = CType(C1DFromDate.Value, Date)
    Dim dteTo As Date = CType(C1DToDate.Value, Date)

    If dteFrom.Date > dteTo.Date Then
      MsgBox("Error in Reminder / MV Expiry Date Range!", MsgBoxStyle.OkOnly, "Reminder / MV Expiry Date Range Validation")
      Exit Sub
    End If
    'Begin...  
    Cursor.Current = Cursors.WaitCursor
    ' Disabled while Pdoc is being filled and shown, so a second click cannot start another build
    ' into the same document.
    btnPreview.Enabled = False
    btnExit.Enabled = False
    btnPrint.Enabled = False
    'Begin Creating and Outputing the Report   ************************************
    '
    PrintMVList()
    '
    'Show Preview Form...
    Pdoc.Generate()
    ' The third argument is False here and True in btnPrint_Click. Shown modally, so Pdoc keeps
    ' its content until the preview closes.
    Dim iForm As New PreviewNew(Pdoc, "Print Decal Expiry List", False)
    iForm.ShowDialog(Me)
    iForm.Dispose()
    ' Empties the document so the next run does not start with this run's header and body.
    Pdoc.Clear()
    System.GC.Collect() 'force garbage collection

    btnPreview.Enabled = True
    btnExit.Enabled = True
    btnPrint.Enabled = True
    'End...
    Cursor.Current = Cursors.Default

    dteFrom = Nothing
    dteTo = Nothing
  End Sub

  ''' <summary>
  ''' Same validation and button handling as btnPreview_Click.
  ''' </summary>
  Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
    If C1DToDate.ValueIsDbNull Then
      MsgBox("Error in To Reminder / MV Expiry Date!", MsgBoxStyle.OkOnly, "TO Reminder / MV Expiry Date Validation")
      Exit Sub
    End If
    If C1DFromDate.ValueIsDbNull Then
      MsgBox("Error in From Reminder / MV Expiry Date!", MsgBoxStyle.OkOnly, "From Reminder / MV Expiry Date Validation")
      Exit Sub
    End If
    Dim dteFrom As Date = CType(C1DFromDate.Value, Date)
    Dim dteTo As Date = CType(C1DToDate.Value, Date)

    If dteFrom.Date > dteTo.Date Then
      MsgBox("Error in Reminder / MV Expiry Date Range!", MsgBoxStyle.OkOnly, "Reminder / MV Expiry Date Range Validation")
      Exit Sub
    End If
    'Begin...  
    Cursor.Current = Cursors.WaitCursor
    btnPreview.Enabled = False
    btnExit.Enabled = False
    btnPrint.Enabled = False
    'Begin Creating and Outputing the Report   ************************************
    Cursor.Current = Cursors.WaitCursor
    PrintMVList()
    '
    Pdoc.Generate()
    ' Same build as btnPreview_Click, except PreviewNew receives True and is shown modeless.
    Dim iForm As New PreviewNew(Pdoc, "Print Decal Expiry List", True)
    iForm.Show(Me)
    iForm.Dispose()
    Pdoc.Clear()
    System.GC.Collect() 'force garbage collection
    Me.Focus()
    Cursor.Current = Cursors.Default

    btnPreview.Enabled = True
    btnExit.Enabled = True
    btnPrint.Enabled = True

    'End...
    dteFrom = Nothing
    dteTo = Nothing
  End Sub


  Private Sub txtCust_Code_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCust_Code.DoubleClick
    'By Double Click - Search / Browse Customer File...
    LookCustomer()
  End Sub

  Private Sub txtCust_Code_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCust_Code.KeyDown
    '  'KeyDown = Pressed - Custom Soft Field...
    If e.KeyCode = Keys.F5 Then
      'By F5 - Search / Browse Customer File...
      e.Handled = True
      LookCustomer()
    End If
  End Sub

  ''' <summary>
  ''' An empty box passes and leaves the name label blank. Otherwise the uppercased, trimmed code is
  ''' passed through FillInSpace with width 20 (codes of 20 or more characters skip that step) and
  ''' looked up. If the code is not found, the box is cleared and e.Cancel keeps focus on it.
  ''' </summary>
  Private Sub txtCust_Code_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtCust_Code.Validating
    'Validating = Left - Cust ID File - Populate...
    Dim strTemp As String = txtCust_Code.Text.ToString.ToUpper.Trim
    lblCustName.ResetText()
    If strTemp.ToString.Length > 0 Then
      If strTemp.ToString.Length < 20 Then
        strTemp = SysFunc.FillInSpace(strTemp.ToString, 20)
      End If
      ' The key is "CUST_ID:" followed by the PrepareStr form of the code, searched on index
      ' CUSTOMER_CUSTID. On success the customer table's current record supplies the Company shown
      ' in the label.
      If SysVar.TCustomerTable.Find("CUST_ID:" & SysFunc.PrepareStr(strTemp.ToString), "CUSTOMER_CUSTID", False, False) = True Then
        lblCustName.Text = DBFOpen.GetStrData(SysVar.TCustomerTable, "Company").ToString.Trim
      Else
        MsgBox("Customer Code NOT on File.", MsgBoxStyle.Critical, "Customer Code Validation")
        txtCust_Code.Clear()
        e.Cancel = True
      End If
    End If
    strTemp = Nothing
  End Sub

  ''' <summary>
  ''' Fills Pdoc with a page header (t1) and a body table (tDetail) but does not generate it. The
  ''' caller must call Pdoc.Generate and later Pdoc.Clear.
  ''' </summary>
  Private Sub PrintMVList()
    '(_) Print Decal Reminder List - From MV Decal Info Editing Form...
    '
    Dim iRowCount As Integer = 0
    Dim iCount As Integer = 0
    Dim strCust_ID As String = ""
    Dim strUnit_No As String = ""
    Dim strTemp As String = ""
    Dim dteTo As Date
    Dim dteFrom As Date
    Dim t1 As RenderTable = New RenderTable(Pdoc)
    Dim tDetail As RenderTable = New RenderTable(Pdoc)

    strCust_ID = txtCust_Code.Text.ToString.Trim  'retrieve from mv files
    If strCust_ID.ToString.Length > 0 Then
      If strCust_ID.ToString.Length < 20 Then
        strCust_ID = SysFunc.FillInSpace(strCust_ID.ToString, 20)
      End If
    End If
    strUnit_No = txtUnitNo.Text.ToString.Trim  'retrieve from mv files
    If strUnit_No.ToString.Length > 0 Then
      strUnit_No = SysFunc.FillInSpace(strUnit_No.ToString, 15)
    End If
    'Setup Page...
    Pdoc.PageLayout.PageSettings.Landscape = False 'Portrait
    Pdoc.PageLayout.PageSettings.BottomMargin = ".3in"
    Pdoc.PageLayout.PageSettings.TopMargin = ".3in"
    Pdoc.PageLayout.PageSettings.RightMargin = ".3in"
    Pdoc.PageLayout.PageSettings.LeftMargin = ".3in"
    Pdoc.Style.FontName = "Times New Roman" 'Times New Roman

    ' Moves to the first system-value record, which supplies the company name printed in the
    ' header.
    SysVar.TSysValueTable.First()
    'Header
    Pdoc.PageLayout.PageHeader = t1
    t1.Cols(0).SizingMode = TableSizingModeEnum.Auto
    t1.Cols(1).SizingMode = TableSizingModeEnum.Auto
    t1.Cols(2).SizingMode = TableSizingModeEnum.Auto

    t1.Style.Spacing.Bottom = "2mm"

    t1.Cols(0).Style.TextAlignHorz = AlignHorzEnum.Left
    t1.Cols(1).Style.TextAlignHorz = AlignHorzEnum.Center
    t1.Cols(2).Style.TextAlignHorz = AlignHorzEnum.Right

    ' Row 0 spans all three columns for the centred company name. Row 1 puts the print date at
    ' left, the title centred and the page number at right. Row 2 spans the columns again for the
    ' date range.
    t1.Cells(0, 0).SpanCols = 3
    t1.Cells(0, 0).Style.TextAlignHorz = AlignHorzEnum.Center
    t1.Cells(0, 0).Text = DBFOpen.GetStrData(SysVar.TSysValueTable, "Company").ToString.Trim
    t1.Cells(0, 0).Style.FontSize = 12
    t1.Cells(0, 0).Style.FontBold = True
    t1.Cells(0, 0).Style.FontUnderline = True

    'Date...
    t1.Cells(1, 0).Text = "Date: " & Format(Now.Date, "MMM dd, yyyy")
    t1.Cells(1, 0).Style.FontSize = 10
    t1.Cells(1, 0).Style.FontBold = True
    '
    t1.Cells(1, 1).Text = "MV Decal Expiry List"
    t1.Cells(1, 1).Style.FontSize = 10
    t1.Cells(1, 1).Style.FontBold = True
    t1.Cells(1, 2).Text = "Page: [PageNo] of  [PageCount]"
    t1.Cells(1, 2).Style.FontSize = 10
    t1.Cells(1, 2).Style.FontBold = True
    'Customer Code (if any) & Truck Unit Code (if any)...
    '
    t1.Cells(2, 0).SpanCols = 3
    '
    t1.Cells(2, 0).Style.TextAlignHorz = AlignHorzEnum.Center
    t1.Cells(2, 0).Text = "From MV Decal Expiry Date: " & Format(C1DFromDate.Value, "MMM dd, yyyy") & " TO: " & Format(C1DToDate.Value, "MMM dd, yyyy")
    t1.Cells(2, 0).Style.FontSize = 10
    t1.Cells(2, 0).Style.FontBold = True

    'Get Data and Start Table Output...
    strCust_ID = txtCust_Code.Text.ToString.Trim  'retriev from mv files
    If strCust_ID.ToString.Length < 20 Then
      strCust_ID = SysFunc.FillInSpace(strCust_ID.ToString, 20)
    End If
    strUnit_No = txtUnitNo.Text.ToString.Trim
    'Find Truck (if any) for Truck Unit...
    If strUnit_No.ToString.Length > 0 Then
      strUnit_No = SysFunc.FillInSpace(strUnit_No.ToString, 15)
    End If
    iRowCount = 0
    'Start Detail Table...
    'ADD DETAIL TABLE Very Important - DETAIL TABLE and  SUBTABLE!!
    'This is the original data and the super table as detail table of original data...
    tDetail.RowGroups(0, 1).PageHeader = True
    'Important - This is the original data and the super table as detail table of original data...

    tDetail.Cells(0, 0).Text = "Expiry Date"
    tDetail.Cells(0, 1).Text = "Decal"
    tDetail.Cells(0, 2).Text = "Customer Name"
    tDetail.Cells(0, 3).Text = "Unit #"
    tDetail.Cells(0, 4).Text = "Plate #"
    tDetail.Cells(0, 5).Text = "Telephone #"

    ' Widths add up to 8.0 in the document's default unit.
    tDetail.Cols(0).Width = 0.9
    tDetail.Cols(1).Width = 1.1
    tDetail.Cols(2).Width = 2.6
    tDetail.Cols(3).Width = 1.2
    tDetail.Cols(4).Width = 1.2
    tDetail.Cols(5).Width = 1.0
    'Format Header Line...
    tDetail.Rows(0).Style.Font = New Font("TIMES NEW ROMAN", 9, FontStyle.Bold)
    tDetail.Rows(0).Style.TextAlignVert = AlignVertEnum.Center
    tDetail.Rows(0).Style.TextAlignHorz = AlignHorzEnum.Center
    tDetail.Rows(0).Style.BackColor = System.Drawing.Color.FromArgb(225, 225, 225)
    '
    iRowCount = 1
    dteTo = CType(C1DToDate.Value, Date)
    dteFrom = CType(C1DFromDate.Value, Date)
    'Check for Truck...
    SysVar.TTruckTable.ActiveIndex = "TRUCK_CUSTID"  'Secondary Order - CUST_ID Only 
    ' Three filters are possible. With a customer and a unit, records match on both plus the date
    ' range; with a customer only, on customer plus range; with no customer, on range only, so a
    ' unit number entered without a customer is ignored.
    If strCust_ID.ToString.TrimEnd.Length > 0 Then
      ' Customer Selected
      If strUnit_No.ToString.Length > 0 Then
        SysVar.TTruckTable.SetFilter("(MVDATE >= '" & SysFunc.RetDBDateFormat(dteFrom.Date) & "' AND MVDATE <= '" & SysFunc.RetDBDateFormatTime(dteTo.Date) & "') AND CUST_ID = " & SysFunc.PrepareStr(strCust_ID.ToString) & " AND  UNITNO = " & SysFunc.PrepareStr(strUnit_No.ToString), True)
      Else
        SysVar.TTruckTable.SetFilter("(MVDATE >= '" & SysFunc.RetDBDateFormat(dteFrom.Date) & "' AND MVDATE <= '" & SysFunc.RetDBDateFormatTime(dteTo.Date) & "') AND CUST_ID = " & SysFunc.PrepareStr(strCust_ID.ToString), True)
      End If
    Else
      ' All Customers
      SysVar.TTruckTable.SetFilter("MVDATE >= '" & SysFunc.RetDBDateFormat(dteFrom.Date) & "' AND MVDATE <= '" & SysFunc.RetDBDateFormatTime(dteTo.Date) & "'", True)
    End If
    '
    strTemp = ""
    lblMsg.Visible = True
    'Progress Messages...
    lblMsg.Text = "Processing MV Decal Expiry List..."
    lblMsg.Refresh()
    'MAIN PROCESS and OUTPUT - LOOP
    SysVar.TTruckTable.First()
    '
    While Not SysVar.TTruckTable.EndOfTable
      iCount += 1
      lblMsg.Text = "Processing MV Expiry List for: " & DBFOpen.GetStrData(SysVar.TTruckTable, "Cust_ID").ToString.Trim
      lblMsg.Refresh()
      '
      If Not SysVar.TTruckTable.Get("MVDate").IsNull Then
        tDetail.Cells(iRowCount, 0).Text = Format(SysVar.TTruckTable.Get("MVDate").Value, "MMM dd, yyyy")
      End If
      tDetail.Cells(iRowCount, 1).Text = DBFOpen.GetStrData(SysVar.TTruckTable, "Decal").ToString.Trim
      tDetail.Cells(iRowCount, 2).Text = SysFunc.GetCustomerName(DBFOpen.GetStrData(SysVar.TTruckTable, "CUST_ID").ToString()).ToString.Trim 'get from customer file
      tDetail.Cells(iRowCount, 3).Text = DBFOpen.GetStrData(SysVar.TTruckTable, "UNITNO").ToString.Trim
      tDetail.Cells(iRowCount, 4).Text = DBFOpen.GetStrData(SysVar.TTruckTable, "PLATENO").ToString.Trim
      '
      strTemp = DBFOpen.GetStrData(SysVar.TTruckTable, "CUST_ID").ToString.Trim
      If strTemp.ToString.Length > 0 Then
        strTemp = SysFunc.FillInSpace(strTemp.ToString, 20)
        If SysVar.TCustomerTable.Find("CUST_ID:" & SysFunc.PrepareStr(strTemp.ToString), "CUSTOMER_CUSTID", False, False) = True Then
          tDetail.Cells(iRowCount, 5).Text = SysFunc.ReturnPhoneFormat(DBFOpen.GetStrData(SysVar.TCustomerTable, "PHONE").ToString)
        End If
      End If

      'Next Row...
      iRowCount += 1
      SysVar.TTruckTable.Next()
    End While
    'Add Totals Row...
    tDetail.Cells(iRowCount, 0).SpanCols = 6
    iRowCount += 1
    tDetail.Cells(iRowCount, 2).Style.Font = New Font("TIMES NEW ROMAN", 9, FontStyle.Bold)
    tDetail.Cells(iRowCount, 2).Text = "TOTAL: " & Format(iCount, "###,###,##0")
    iRowCount += 1
    '
    tDetail.CellStyle.FontSize = 9
    '
    'Borders...
    tDetail.CellStyle.Padding.All = "1mm"
    tDetail.Style.Borders.All = New LineDef("1pt", Color.Black)
    tDetail.Style.GridLines.All = New LineDef("1pt", System.Drawing.Color.Black)
    tDetail.Style.GridLines.Horz = New LineDef("1pt", System.Drawing.Color.Black)
    tDetail.Style.GridLines.Vert = New LineDef("1pt", System.Drawing.Color.Black)
    ' Only the detail table goes in the body; t1 was attached as the page header instead.
    Pdoc.Body.Children.Add(tDetail) 'ALL items in Body section of report.
    '
    SysVar.TTruckTable.ResetFilter()
    System.GC.Collect() 'force garbage collection
    lblMsg.Visible = False
    'CLOSE AND FREE MEMORY
    '
    tDetail = Nothing
    t1 = Nothing '
    iRowCount = 0
    strCust_ID = Nothing
    strUnit_No = Nothing
    strTemp = Nothing
    strTemp = Nothing
    iCount = 0
    dteTo = Nothing
    dteFrom = Nothing
  End Sub


End Class
