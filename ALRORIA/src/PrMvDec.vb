' Builds a printable list of decal inventory records whose MVDATE falls within a chosen date
' range, optionally narrowed to one customer code and unit number, and shows it in preview or
' print mode. Both button handlers validate the dates, disable the buttons, call PrintMVList to
' fill the form's Pdoc, call Generate on it, hand it to PreviewNew, and then Clear it so the next
' run starts from an empty document. A customer code can be picked through a lookup dialog (F5 or
' double-click) whose result comes back through SysVar.iStrData. The code is checked against
' SysVar.TCustomerTable when the box is validated. PrintMVList filters the shared
' SysVar.TDecInvTable while it reads and resets the filter when it is done.
Imports C1.C1Preview
Public Class PrMvDec
    ''' <summary>
    ''' Sets the shared SysVar.iStrData to a single space before opening the dialog, because the
    ''' chosen code is read from that variable afterwards. The text box changes only when the dialog
    ''' returns OK, so a cancelled lookup keeps whatever was typed.
    ''' </summary>
    Private Sub LookCustomer()
        SysVar.iStrData = " "
        Dim objCustomerInfo As New LookCust(Me.txtCust_Code.Text.ToString, "CUSTID")
        If objCustomerInfo.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Me.txtCust_Code.Text = SysVar.iStrData.ToString
        End If
        objCustomerInfo.Dispose()
    End Sub

    ''' <summary>
    ''' Pdoc is reused across preview and print runs, so it is disposed only once, when the form
    ''' closes.
    ''' </summary>
    Private Sub PrMvDec_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Pdoc.Dispose()
        GC.Collect()
    End Sub

    Private Sub PrMvDec_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Turns Enter into a Tab keystroke, so Enter moves focus to the next control; e.Handled
        ' keeps Enter from being processed any further.
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SendKeys.Send("{Tab}")
        End If
    End Sub

    Private Sub PrMvDec_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ToolTip.SetToolTip(Me.btnExit, "Close and Exit Print Reminder / MV Decal Expiry List")
        ToolTip.SetToolTip(Me.btnPrint, "Print Reminder / MV Decal Expiry List directly to Printer")
        ToolTip.SetToolTip(Me.btnPreview, "Preview Reminder / MV Decal Expiry List")
        ToolTip.SetToolTip(Me.C1DFromDate, "Print From Reminder / MV Expiry Date")
        ToolTip.SetToolTip(Me.C1DToDate, "Print To Reminder / MV Expiry Date")
        ToolTip.SetToolTip(Me.txtUnitNo, "Enter Unit Number to print only")
        ToolTip.SetToolTip(Me.txtCust_Code, "Enter Customer Code - Press F5 or Double Click to Search / Browse Customer File")

        Me.txtCust_Code.Clear()
        Me.txtUnitNo.Clear()
        ' The default range is the 30 days ending today, so the list opens on decals that expired
        ' within the last month.
        Me.C1DFromDate.Value = DateAdd(DateInterval.Day, -30, Now.Date)
        Me.C1DToDate.Value = Now.Date

        System.Windows.Forms.Cursor.Current = Cursors.Default
    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    Private Sub btnPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPreview.Click
        ' Checks run in this order: To date blank, From date blank, then the range. Each failure
        ' shows a message and stops before anything is built.
        If Me.C1DToDate.ValueIsDbNull = True Then
            MsgBox("Error in To Reminder / MV Expiry Date!", MsgBoxStyle.OkOnly, "TO Reminder / MV Expiry Date Validation")
            Exit Sub
        End If
        If Me.C1DFromDate.ValueIsDbNull = True Then
            MsgBox("Error in From Reminder / MV Expiry Date!", MsgBoxStyle.OkOnly, "From Reminder / MV Expiry Date Validation")
            Exit Sub
        End If

        Dim Fromdate, ToDate As DateTime
        Fromdate = CDate(Me.C1DFromDate.Value)
        ToDate = CDate(Me.C1DToDate.Value)
        ' Only the date parts are compared, so a time of day on either picker cannot make an
        ' equal-day range fail.
        If Fromdate.Date > ToDate.Date Then
            MsgBox("Error in Reminder / MV Expiry Date Range!", MsgBoxStyle.OkOnly, "Reminder / MV Expiry Date Range Validation")
            Exit Sub
        End If

        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        ' The buttons stay disabled until the document has been shown and cleared, so a second
        ' click cannot start another build into the same Pdoc.
        Me.btnPreview.Enabled = False
        Me.btnExit.Enabled = False
        Me.btnPrint.Enabled = False

        PrintMVList()

        ' Generate must follow PrintMVList, because PrintMVList only adds the header and body
        ' objects to Pdoc and does not lay them out.
        Me.Pdoc.Generate()

        Dim pvFPrintReport As New PreviewNew(Me.Pdoc, "Print Decal Expiry List", False)
        pvFPrintReport.ShowDialog(Me)
        pvFPrintReport.Dispose()
        ' Clearing after the dialog closes empties Pdoc, so the next PrintMVList call does not add
        ' a second table to the previous body.
        Me.Pdoc.Clear()

        GC.Collect()
        Me.btnPreview.Enabled = True
        Me.btnExit.Enabled = True
        Me.btnPrint.Enabled = True
        System.Windows.Forms.Cursor.Current = Cursors.Default

        Fromdate = Nothing
        ToDate = Nothing
    End Sub

    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        If Me.C1DToDate.ValueIsDbNull = True Then
            MsgBox("Error in To Reminder / MV Expiry Date!", MsgBoxStyle.OkOnly, "TO Reminder / MV Expiry Date Validation")
            Exit Sub
        End If
        If Me.C1DFromDate.ValueIsDbNull = True Then
            MsgBox("Error in From Reminder / MV Expiry Date!", MsgBoxStyle.OkOnly, "From Reminder / MV Expiry Date Validation")
            Exit Sub
        End If

        Dim Fromdate, ToDate As DateTime
        Fromdate = CDate(Me.C1DFromDate.Value)
        ToDate = CDate(Me.C1DToDate.Value)
        If Fromdate.Date > ToDate.Date Then
            MsgBox("Error in Reminder / MV Expiry Date Range!", MsgBoxStyle.OkOnly, "Reminder / MV Expiry Date Range Validation")
            Exit Sub
        End If

        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        Me.btnPreview.Enabled = False
        Me.btnExit.Enabled = False
        Me.btnPrint.Enabled = False
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor

        PrintMVList()

        Me.Pdoc.Generate()

        ' Differs from the preview handler only in passing True to PreviewNew and in opening it
        ' with the non-modal Show instead of ShowDialog.
        Dim pvFPrint As New PreviewNew(Me.Pdoc, "Print Decal Expiry List", True)
        pvFPrint.Show(Me)
        pvFPrint.Dispose()
        Me.Pdoc.Clear()

        GC.Collect()
        Me.Focus()
        System.Windows.Forms.Cursor.Current = Cursors.Default
        Me.btnPreview.Enabled = True
        Me.btnExit.Enabled = True
        Me.btnPrint.Enabled = True

        Fromdate = Nothing
        ToDate = Nothing
    End Sub

    Private Sub txtCust_Code_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCust_Code.DoubleClick
        LookCustomer()
    End Sub

    Private Sub txtCust_Code_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCust_Code.KeyDown
        If e.KeyCode = Keys.F5 Then
            e.Handled = True
            LookCustomer()
        End If
    End Sub

    Private Sub txtCust_Code_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtCust_Code.Validating
        ' The code is upper-cased and trimmed, then codes shorter than 20 characters are padded by
        ' FillInSpace to 20. For example, "abc " becomes "ABC" followed by spaces up to 20
        ' characters before it is searched on the CUSTOMER_CUSTID index.
        Dim iStrCustID As String = Me.txtCust_Code.Text.ToString.ToUpper.Trim
        Me.lblCustName.ResetText()
        ' An empty box skips the lookup entirely and leaves the name label blank, which lets the
        ' report run for all customers.
        If iStrCustID.ToString.Length > 0 Then
            If iStrCustID.ToString.Length < 20 Then
                iStrCustID = SysFunc.FillInSpace(iStrCustID.ToString, 20)
            End If
            If SysVar.TCustomerTable.Find("CUST_ID:" & SysFunc.PrepareStr(iStrCustID.ToString), "CUSTOMER_CUSTID", False, False) Then
                Me.lblCustName.Text = DBFOpen.GetStrData(SysVar.TCustomerTable, "Company").ToString.Trim
            Else
                ' An unknown code clears the box and sets e.Cancel, which keeps focus in the
                ' field.
                MsgBox("Customer Code NOT on File.", MsgBoxStyle.Critical, "Customer Code Validation")
                Me.txtCust_Code.Clear()
                e.Cancel = True
            End If
        End If
        iStrCustID = Nothing
    End Sub

    ''' <summary>
    ''' Fills Pdoc with a page-header table and one body table. It must run on an empty Pdoc, and
    ''' the callers clear Pdoc after each run. Besides TDecInvTable's filter, it also moves the
    ''' record position of TSysValueTable and TCustomerTable.
    ''' </summary>
    Private Sub PrintMVList()
        Dim iRowInt As Integer = 0
        Dim iRecCnt As Long = 0
        Dim iStrCustID As String = ""
        Dim iStrUnitNo As String = ""

        ' The customer code gets the same 20-character padding as in validation, so the CUST_ID
        ' filter compares against the padded key form.
        iStrCustID = Me.txtCust_Code.Text.ToString.Trim
        If iStrCustID.ToString.Length > 0 Then
            If iStrCustID.ToString.Length < 20 Then
                iStrCustID = SysFunc.FillInSpace(iStrCustID.ToString, 20)
            End If
        End If

        iStrUnitNo = Me.txtUnitNo.Text.ToString.Trim
        ' A unit number of any non-empty length is passed through FillInSpace with a width of 15
        ' before it is used in the UNITNO filter.
        If iStrUnitNo.ToString.Length > 0 Then
            If iStrUnitNo.ToString.Length > 0 Then
                iStrUnitNo = SysFunc.FillInSpace(iStrUnitNo.ToString, 15)
            End If
        End If

        ' iHdrTable becomes the page header, repeated on every page. iPrintTable holds the column
        ' titles, the data rows and the total.
        Dim iHdrTable As New RenderTable(Pdoc)
        Dim iPrintTable As New RenderTable(Pdoc)

        'set page margins
        Pdoc.PageLayout.PageSettings.BottomMargin = ".3in"
        Pdoc.PageLayout.PageSettings.TopMargin = ".3in"
        Pdoc.PageLayout.PageSettings.RightMargin = ".3in"
        Pdoc.PageLayout.PageSettings.LeftMargin = ".3in"

        Pdoc.Style.FontName = "Times New Roman"

        'set pdoc page header
        SysVar.TSysValueTable.First()
        Pdoc.PageLayout.PageHeader = iHdrTable
        iHdrTable.Cols(0).SizingMode = TableSizingModeEnum.Proportional
        iHdrTable.Cols(1).SizingMode = TableSizingModeEnum.Proportional
        iHdrTable.Cols(2).SizingMode = TableSizingModeEnum.Proportional
        iHdrTable.Style.Spacing.Bottom = "2mm"

        'line 1
        iHdrTable.Cols(0).Style.TextAlignHorz = AlignHorzEnum.Left
        iHdrTable.Cols(1).Style.TextAlignHorz = AlignHorzEnum.Center
        iHdrTable.Cols(2).Style.TextAlignHorz = AlignHorzEnum.Right
        ' Row 0 spans all three proportional columns so the company name can be centred across the
        ' full page width.
        iHdrTable.Cells(0, 0).SpanCols = 3
        iHdrTable.Cells(0, 0).Style.TextAlignHorz = AlignHorzEnum.Center
        iHdrTable.Cells(0, 0).Text = DBFOpen.GetStrData(SysVar.TSysValueTable, "Company").ToString.Trim
        iHdrTable.Cells(0, 0).Style.FontSize = 12.0F
        iHdrTable.Cells(0, 0).Style.FontBold = True
        iHdrTable.Cells(0, 0).Style.FontUnderline = True

        'line 2
        iHdrTable.Cells(1, 0).Text = "Date: " & Format(Now.Date, "MMM dd, yyyy")
        iHdrTable.Cells(1, 0).Style.FontSize = 10.0F
        iHdrTable.Cells(1, 0).Style.FontBold = True
        iHdrTable.Cells(1, 1).Text = "MV DECAL EXPIRY LIST"
        iHdrTable.Cells(1, 1).Style.FontSize = 10.0F
        iHdrTable.Cells(1, 1).Style.FontBold = True
        ' [PageNo] and [PageCount] are C1Preview text tags that are replaced with the real page
        ' numbers when the document is rendered.
        iHdrTable.Cells(1, 2).Text = "Page: " & "[PageNo]" & " of  " & "[PageCount]"
        iHdrTable.Cells(1, 2).Style.FontSize = 10.0F
        iHdrTable.Cells(1, 2).Style.FontBold = True

        'line 3
        iHdrTable.Cells(2, 0).SpanCols = 3
        iHdrTable.Cells(2, 0).Style.TextAlignHorz = AlignHorzEnum.Center
        iHdrTable.Cells(2, 0).Text = "From MV Decal Expiry Date: " & Format(Me.C1DFromDate.Value, "MMM dd, yyyy") & " TO: " & Format(Me.C1DToDate.Value, "MMM dd, yyyy")
        iHdrTable.Cells(2, 0).Style.FontSize = 10.0F
        iHdrTable.Cells(2, 0).Style.FontBold = True

        iRowInt = 0
        ' Marks row 0 as a table header, so the column titles repeat at the top of each page the
        ' table runs onto.
        iPrintTable.RowGroups(0, 1).PageHeader = True
        iPrintTable.Cells(0, 0).Text = "Expiry Date"
        iPrintTable.Cells(0, 1).Text = "Decal"
        iPrintTable.Cells(0, 2).Text = "Customer Name"
        iPrintTable.Cells(0, 3).Text = "Unit #"
        iPrintTable.Cells(0, 4).Text = "Plate #"
        iPrintTable.Cells(0, 5).Text = "Telephone #"

        iPrintTable.Cols(0).Width = 0.9
        iPrintTable.Cols(1).Width = 1.1
        iPrintTable.Cols(2).Width = 2.6
        iPrintTable.Cols(3).Width = 1.2
        iPrintTable.Cols(4).Width = 1.2
        iPrintTable.Cols(5).Width = 1.0

        iPrintTable.Rows(0).Style.Font = New Font("TIMES NEW ROMAN", 8, FontStyle.Bold)
        iPrintTable.Rows(0).Style.TextAlignVert = AlignVertEnum.Center
        iPrintTable.Rows(0).Style.TextAlignHorz = AlignHorzEnum.Center
        iPrintTable.Rows(0).Style.BackColor = Color.FromArgb(225, 225, 225)
        ' Data rows begin at index 1, right below the title row; iRowInt always points at the next
        ' empty row.
        iRowInt = 1

        Dim iToDate, iFromDate As DateTime
        iToDate = CDate(Me.C1DToDate.Value)
        iFromDate = CDate(Me.C1DFromDate.Value)
        ' The index is switched before the filter is set. There are three filter cases: customer
        ' plus unit, customer only, or dates only. A unit number entered without a customer code
        ' is not used in any filter.
        SysVar.TDecInvTable.ActiveIndex = "DECINV_MVDATE" 'switch to conjunct index
        If iStrCustID.ToString.Trim.Length > 0 Then
            If iStrUnitNo.ToString.Length > 0 Then
                SysVar.TDecInvTable.SetFilter("(MVDATE >= '" & SysFunc.RetDBDateFormat(iFromDate.Date) & "' AND MVDATE <= '" & SysFunc.RetDBDateFormatTime(iToDate.Date) & "') AND CUST_ID = " & SysFunc.PrepareStr(iStrCustID.ToString) & " AND  UNITNO = " & SysFunc.PrepareStr(iStrUnitNo.ToString), True)
            Else
                SysVar.TDecInvTable.SetFilter("(MVDATE >= '" & SysFunc.RetDBDateFormat(iFromDate.Date) & "' AND MVDATE <= '" & SysFunc.RetDBDateFormatTime(iToDate.Date) & "') AND CUST_ID = " & SysFunc.PrepareStr(iStrCustID.ToString), True)
            End If
        Else
            SysVar.TDecInvTable.SetFilter("MVDATE >= '" & SysFunc.RetDBDateFormat(iFromDate.Date) & "' AND MVDATE <= '" & SysFunc.RetDBDateFormatTime(iToDate.Date) & "'", True)
        End If

        Dim iCustIDStr As String = ""
        Me.lblMsg.Visible = True
        Me.lblMsg.Text = "Processing MV Decal Expiry List..."
        Me.lblMsg.Refresh()

        ' Walks the filtered records from First until EndOfTable, calling Next at the end of each
        ' pass. Each record adds one row and adds one to iRecCnt.
        SysVar.TDecInvTable.First()
        Do While SysVar.TDecInvTable.EndOfTable = False
            iRecCnt = iRecCnt + 1
            Me.lblMsg.Text = "Processing MV Expiry List for: " & DBFOpen.GetStrData(SysVar.TDecInvTable, "Cust_ID").ToString.Trim
            Me.lblMsg.Refresh()

            ' The expiry cell stays empty when MVDate is null, but the rest of the row is still
            ' filled.
            If SysVar.TDecInvTable.Get("MVDate").IsNull = False Then
                iPrintTable.Cells(iRowInt, 0).Text = Format(SysVar.TDecInvTable.Get("MVDate").Value, "MMM dd, yyyy")
            End If
            iPrintTable.Cells(iRowInt, 1).Text = DBFOpen.GetStrData(SysVar.TDecInvTable, "Decal").ToString.Trim
            iPrintTable.Cells(iRowInt, 2).Text = SysFunc.GetCustomerName(DBFOpen.GetStrData(SysVar.TDecInvTable, "CUST_ID").ToString).ToString.Trim
            iPrintTable.Cells(iRowInt, 3).Text = DBFOpen.GetStrData(SysVar.TDecInvTable, "UNITNO").ToString.Trim
            iPrintTable.Cells(iRowInt, 4).Text = DBFOpen.GetStrData(SysVar.TDecInvTable, "PLATENO").ToString.Trim

            ' The phone number comes from a separate Find on the customer table using the
            ' 20-character padded ID. The cell stays empty when CUST_ID is blank or the customer
            ' is not found.
            iCustIDStr = DBFOpen.GetStrData(SysVar.TDecInvTable, "CUST_ID").ToString.Trim
            If iCustIDStr.ToString.Length > 0 Then
                iCustIDStr = SysFunc.FillInSpace(iCustIDStr.ToString, 20)
                If SysVar.TCustomerTable.Find("CUST_ID:" & SysFunc.PrepareStr(iCustIDStr.ToString), "CUSTOMER_CUSTID", False, False) Then
                    iPrintTable.Cells(iRowInt, 5).Text = SysFunc.ReturnPhoneFormat(DBFOpen.GetStrData(SysVar.TCustomerTable, "PHONE").ToString)
                End If
            End If
            iPrintTable.Rows(iRowInt).Style.Font = New Font("TIMES NEW ROMAN", 9, FontStyle.Regular)
            iRowInt = iRowInt + 1
            SysVar.TDecInvTable.Next()
        Loop

        ' After the loop, iRowInt is one past the last data row. That row becomes a blank line
        ' spanning all six columns, and the total goes in the Customer Name column of the row
        ' after it.
        iPrintTable.Cells(iRowInt, 0).SpanCols = 6
        iRowInt = iRowInt + 1
        iPrintTable.Cells(iRowInt, 2).Style.Font = New Font("TIMES NEW ROMAN", 9, FontStyle.Bold)
        ' The count uses the format "###,###,##0", so 1234 records print as "1,234" and an empty
        ' range prints as "0".
        iPrintTable.Cells(iRowInt, 2).Text = "TOTAL: " & Format(iRecCnt, "###,###,##0")
        iRowInt = iRowInt + 1

        'set properties for all rows
        iPrintTable.CellStyle.FontSize = 9.0F
        iPrintTable.CellStyle.Padding.All = "1mm"

        'Borders
        iPrintTable.Style.Borders.All = New LineDef(New Unit("1pt"), Color.Black)
        iPrintTable.Style.GridLines.All = New LineDef(New Unit("1pt"), Color.Black)
        iPrintTable.Style.GridLines.Horz = New LineDef(New Unit("1pt"), Color.Black)
        iPrintTable.Style.GridLines.Vert = New LineDef(New Unit("1pt"), Color.Black)

        ' Only the body table is added here; the header table was already attached through
        ' PageLayout.PageHeader.
        Pdoc.Body.Children.Add(iPrintTable)
        iPrintTable = Nothing
        iHdrTable = Nothing

        ' The filter is removed so that later readers of the shared TDecInvTable see every record
        ' again.
        SysVar.TDecInvTable.ResetFilter()
        GC.Collect()

        Me.lblMsg.Visible = False
        iRowInt = Nothing
        iStrCustID = Nothing
        iStrUnitNo = Nothing
        iCustIDStr = Nothing
        iRecCnt = Nothing
        iFromDate = Nothing
        iToDate = Nothing
    End Sub
End Class
