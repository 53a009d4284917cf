' Collects a work order date range plus an optional customer code and unit number, then builds a
' work order summary report in the C1 document Pdoc for preview or printing. Load sets the
' defaults, and the customer code is checked against SysVar.TCustomerTable when the field is left.
' A successful check enables the unit number field. The Preview and Print handlers validate the
' dates, lock the inputs, and call PrintWorkWorderList to fill Pdoc. They then call Generate, pass
' Pdoc to PreviewNew and clear Pdoc so the next run starts empty. The shared SysVar tables are
' positioned, filtered and reset as a side effect.
Imports VB = Microsoft.VisualBasic

Public Class PrWordList
    ''' <summary>
    ''' Look up Customer Code
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub LookCustomer()
        ' SysVar.iStrData is shared with the lookup dialog, so it is reset first and read back
        ' only when the dialog returns OK.
        SysVar.iStrData = " "
        Dim iForm As New LookCust(Me.txtCust_Code.Text.ToString, "CUSTID")
        If iForm.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ' Setting the text here does not run the customer check; txtCust_Code_Validating runs
            ' it when focus leaves the field.
            Me.txtCust_Code.Text = SysVar.iStrData.ToString
        End If
        ' A form shown with ShowDialog is not disposed when it closes, so it is disposed
        ' explicitly.
        iForm.Dispose()

    End Sub

    Private Sub PrWordList_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Pdoc is reused by every preview and print run and only cleared after each run, so it is
        ' disposed here when the form closes.
        Pdoc.Dispose()
        GC.Collect()
    End Sub

    Private Sub PrWordList_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter is swallowed and sent as Tab, which moves focus on and so also fires
            ' txtCust_Code_Validating.
            e.Handled = True
            SendKeys.Send("{Tab}")
        End If
    End Sub

    Private Sub PrWordList_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        '   set tool tip text
        ToolTip.SetToolTip(Me.btnExit, "Close and Exit Print Work Order Summary List")
        ToolTip.SetToolTip(Me.btnPrint, "Print Work Order Summary List directly to Printer")
        ToolTip.SetToolTip(Me.btnPreview, "Preview Work Order List")
        ToolTip.SetToolTip(Me.C1DFromDate, "Enter From Work Order Date to Select Work Orders from")
        ToolTip.SetToolTip(Me.C1DToDate, "Enter TO Work Order Date to Select Work Orders to")
        ToolTip.SetToolTip(Me.txtCust_Code, "Enter Customer Code - Press F5 or Double Click to Search / Browse Customer list")
        ToolTip.SetToolTip(Me.txtUnitNo, "Enter Customer Unit Number to print for.")
        txtCust_Code.Clear()
        txtUnitNo.Clear()
        txtCust_Code.CharacterCasing = CharacterCasing.Upper
        txtUnitNo.CharacterCasing = CharacterCasing.Upper
        ' The unit number starts disabled and is enabled only after a customer code is found in
        ' txtCust_Code_Validating.
        txtUnitNo.Enabled = False
        '   initialize screen
        C1DFromDate.Value = VB.DateAdd(DateInterval.Day, -30, Now.Date)
        C1DToDate.Value = Now.Date
        Cursor.Current = Cursors.Default
    End Sub
    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub
    Private Sub btnPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPreview.Click
        Dim tFromDate As New Date
        Dim tToDate As Date
        ' The null checks come before reading Value, and the range check compares only the date
        ' parts, so equal from and to days are accepted.
        If C1DToDate.ValueIsDbNull = True Then
            MsgBox("Error in To Work Order Date!", MsgBoxStyle.OkOnly, "TO Work Order Date Validation")
            Exit Sub
        End If
        If C1DFromDate.ValueIsDbNull = True Then
            MsgBox("Error in From Work Order Date!", MsgBoxStyle.OkOnly, "From Work Order Date Validation")
            Exit Sub
        End If
        tFromDate = C1DFromDate.Value
        tToDate = C1DToDate.Value
        If tFromDate.Date > tToDate.Date Then
            MsgBox("Error in Work Order Date Range!", MsgBoxStyle.OkOnly, "Work Order Date Range Validation")
            Exit Sub
        End If
        tFromDate = Nothing
        tToDate = Nothing
        Cursor.Current = Cursors.WaitCursor
        ' The inputs are disabled while PrintWorkWorderList reads them again from the controls;
        ' txtUnitNo is not part of this set.
        btnPreview.Enabled = False
        btnExit.Enabled = False
        btnPrint.Enabled = False
        txtCust_Code.Enabled = False
        C1DFromDate.Enabled = False
        C1DToDate.Enabled = False
        PrintWorkWorderList()
        ' Generate runs after the header and body tables have been added, and Clear runs after the
        ' preview closes so the next run starts from an empty document.
        Pdoc.Generate()
        Dim Preview As New PreviewNew(Pdoc, "Print Work Order Summary List", False)
        Preview.ShowDialog(Me)
        Preview.Dispose()
        Pdoc.Clear()
        GC.Collect()
        btnPreview.Enabled = True
        btnExit.Enabled = True
        btnPrint.Enabled = True
        txtCust_Code.Enabled = True
        C1DFromDate.Enabled = True
        C1DToDate.Enabled = True
        Cursor.Current = Cursors.Default
    End Sub
    ''' <summary>
    ''' Repeats the validation and locking steps of btnPreview_Click, but passes True to PreviewNew
    ''' and opens it with Show(Me) rather than ShowDialog.
    ''' </summary>
    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        Dim tFromDate As New Date
        Dim tToDate As Date
        If C1DToDate.ValueIsDbNull = True Then
            MsgBox("Error in To Work Order Date!", MsgBoxStyle.OkOnly, "TO Work Order Date Validation")
            Exit Sub
        End If
        If C1DFromDate.ValueIsDbNull = True Then
            MsgBox("Error in From Work Order Date!", MsgBoxStyle.OkOnly, "From Work Order Date Validation")
            Exit Sub
        End If
        tFromDate = C1DFromDate.Value
        tToDate = C1DToDate.Value
        If tFromDate.Date > tToDate.Date Then
            MsgBox("Error in Work Order Date Range!", MsgBoxStyle.OkOnly, "Work Order Date Range Validation")
            Exit Sub
        End If
        tFromDate = Nothing
        tToDate = Nothing
        Cursor.Current = Cursors.WaitCursor
        btnPreview.Enabled = False
        btnExit.Enabled = False
        btnPrint.Enabled = False
        txtCust_Code.Enabled = False
        C1DFromDate.Enabled = False
        C1DToDate.Enabled = False
        Cursor.Current = Cursors.WaitCursor
        PrintWorkWorderList()
        Pdoc.Generate()
        Dim Preview As New PreviewNew(Pdoc, "Print Work Order Summary List", True)
        Preview.Show(Me)
        Preview.Dispose()
        Pdoc.Clear()
        GC.Collect()
        Me.Focus()
        Cursor.Current = Cursors.Default
        btnPreview.Enabled = True
        btnExit.Enabled = True
        btnPrint.Enabled = True
        txtCust_Code.Enabled = True
        C1DFromDate.Enabled = True
        C1DToDate.Enabled = True
    End Sub
    Private Sub txtCust_Code_DoubleClick(sender As Object, e As EventArgs) Handles txtCust_Code.DoubleClick
        LookCustomer()
    End Sub
    Private Sub txtCust_Code_KeyDown(sender As Object, e As KeyEventArgs) Handles txtCust_Code.KeyDown
        If e.KeyCode = Keys.F5 Then
            e.Handled = True
            LookCustomer()
        End If
    End Sub
    Private Sub txtCust_Code_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles txtCust_Code.Validating
        Dim tStrCustID As String = ""
        ' The code is trimmed and upper-cased before lookup, so surrounding spaces and letter case
        ' do not affect the match.
        tStrCustID = txtCust_Code.Text.ToString.ToUpper.Trim
        lblCustName.ResetText()
        If tStrCustID.ToString.Length > 0 Then
            If tStrCustID.ToString.Length < 20 Then
                ' Codes shorter than 20 characters go through FillInSpace with width 20, the same
                ' treatment PrintWorkWorderList gives the code before building its filter.
                tStrCustID = FillInSpace(tStrCustID.ToString, 20)
            End If
            ' On a match the customer table is left on that record, so GetStrData reads that
            ' customer's Company.
            If SysVar.TCustomerTable.Find("CUST_ID:" & PrepareStr(tStrCustID.ToString), "CUSTOMER_CUSTID", False, False) Then
                lblCustName.Text = GetStrData(SysVar.TCustomerTable, "Company").ToString.Trim
                txtUnitNo.Enabled = True
                txtUnitNo.Clear()
            Else
                MsgBox("Customer Code NOT on File.", MsgBoxStyle.Critical, "Customer Code Validation")
                txtCust_Code.Clear()
                txtUnitNo.Enabled = False
                txtUnitNo.Clear()
                ' The field is cleared and e.Cancel keeps focus in it, so an unknown code cannot
                ' be left in place.
                e.Cancel = True
            End If
        Else
            ' An empty code disables the unit number but does not clear it; a later run reads a
            ' disabled unit number only when a customer code is also present.
            txtUnitNo.Enabled = False
        End If
        tStrCustID = Nothing
    End Sub
    ''' <summary>
    ''' Print Workorders Summary List for a selected Date Work Order Range
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub PrintWorkWorderList()
        Dim i As Integer = 0
        Dim tCustName As String = ""
        Dim tCust_ID As String = ""
        Dim tCustID As String = ""
        Dim tUnitNo As String = ""
        Dim tUnitNoX As String = ""
        ' No upper-casing is done here because the text box was set to upper-case input in Load.
        tCust_ID = txtCust_Code.Text.ToString.Trim
        If tCust_ID.ToString.Length > 0 Then
            If tCust_ID.ToString.Length < 20 Then
                tCust_ID = FillInSpace(tCust_ID.ToString, 20)
            End If
        End If
        tUnitNo = txtUnitNo.Text.ToString.Trim
        If tUnitNo.ToString.Length > 0 Then
            If tUnitNo.ToString.Length < 15 Then
                tUnitNo = FillInSpace(tUnitNo.ToString, 15)
            End If
        End If
        Dim TableUp As New C1.C1Preview.RenderTable(Pdoc)
        Dim Rpt As New C1.C1Preview.RenderTable(Pdoc)
        With Pdoc
            '   Prepare Report for printing
            Pdoc.PageLayout.PageSettings.BottomMargin = ".3in"
            Pdoc.PageLayout.PageSettings.TopMargin = ".3in"
            Pdoc.PageLayout.PageSettings.RightMargin = ".3in"
            Pdoc.PageLayout.PageSettings.LeftMargin = ".3in"
            Pdoc.Style.FontName = "Times New Roman"
            '   read record values
            SysVar.TSysValueTable.First()
            '   set Page Header information for this C1Preview
            Pdoc.PageLayout.PageHeader = TableUp
            '   set Page Colomn(s) Header information for this C1Preview
            TableUp.Cols(0).SizingMode = C1.C1Preview.TableSizingModeEnum.Auto
            TableUp.Cols(1).SizingMode = C1.C1Preview.TableSizingModeEnum.Auto
            TableUp.Cols(2).SizingMode = C1.C1Preview.TableSizingModeEnum.Auto
            ' space each line 2mm apart
            TableUp.Style.Spacing.Bottom = "2mm"
            ' Set the alignment property for each colomn type !
            TableUp.Cols(0).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Left
            TableUp.Cols(1).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Center
            TableUp.Cols(2).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Right

            ' Set the colum headers with (or w/o) same custom attributes !
            TableUp.Cells(0, 0).SpanCols = 3
            TableUp.Cells(0, 0).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Center
            TableUp.Cells(0, 0).Text = GetStrData(SysVar.TSysValueTable, "Company").ToString.Trim
            TableUp.Cells(0, 0).Style.FontSize = 12
            TableUp.Cells(0, 0).Style.FontBold = True
            TableUp.Cells(0, 0).Style.FontUnderline = True

            TableUp.Cells(1, 0).Text = "Date: " & Format(Now.Date, "MMM dd, yyyy")
            TableUp.Cells(1, 0).Style.FontSize = 10
            TableUp.Cells(1, 0).Style.FontBold = True

            TableUp.Cells(1, 1).Text = "WORK ORDER SUMMARY LIST"
            TableUp.Cells(1, 1).Style.FontSize = 10
            TableUp.Cells(1, 1).Style.FontBold = True

            ' [PageNo] and [PageCount] are C1 document tags filled in for each page when the
            ' document is generated.
            TableUp.Cells(1, 2).Text = "Page: [PageNo] of  [PageCount]"
            TableUp.Cells(1, 2).Style.FontSize = 10
            TableUp.Cells(1, 2).Style.FontBold = True

            TableUp.Cells(2, 0).SpanCols = 3
            TableUp.Cells(2, 0).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Center
            TableUp.Cells(2, 0).Text = "From Work Order Date: " & Format(Me.C1DFromDate.Value, "MMM dd, yyyy") _
                & " TO: " & Format(Me.C1DToDate.Value, "MMM dd, yyyy")
            TableUp.Cells(2, 0).Style.FontSize = 10
            TableUp.Cells(2, 0).Style.FontBold = True

            '   constuct Page header
            i = 0
            ' Marking row 0 as a page-header row group repeats the column captions at the top of
            ' every page the body table spans.
            Rpt.RowGroups(0, 1).PageHeader = True
            Rpt.Cells(0, 0).Text = "CUSTOMER"
            Rpt.Cells(0, 1).Text = "UNIT #"
            Rpt.Cells(0, 2).Text = "P/O #"
            Rpt.Cells(0, 3).Text = "W/O DATE"
            Rpt.Cells(0, 4).Text = "WORK ORDER"
            Rpt.Cells(0, 5).Text = "INVOICE #"

            Rpt.Cols(0).Width = 2.9
            Rpt.Cols(1).Width = 0.9
            Rpt.Cols(2).Width = 1.1
            Rpt.Cols(3).Width = 0.8
            Rpt.Cols(4).Width = 0.7
            Rpt.Cols(5).Width = 0.7

            Rpt.Rows(0).Style.Font = New Font("TIMES NEW ROMAN", 10, FontStyle.Bold)
            Rpt.Rows(0).Style.TextAlignVert = C1.C1Preview.AlignVertEnum.Center
            Rpt.Rows(0).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Center
            Rpt.Rows(0).Style.BackColor = Color.FromArgb(225, 225, 225)

            '   processing start !
            i = 1
            Dim tStrSelectFilter As String = ""
            Dim tOrderNum As Int64 = 0
            Dim tFromDate As Date = C1DFromDate.Value
            Dim tToDate As Date = C1DToDate.Value
            '   
            lblMsg.Visible = True
            lblMsg.Text = "Processing Work Order List..."
            lblMsg.Refresh()
            SysVar.TWOrderTable.ActiveIndex = "WORDER_UNITNO"
            ' The date condition always applies, using RetDBDateFormat for the lower bound and
            ' RetDBDateFormatTime for the upper bound.
            tStrSelectFilter = "(ORDDATE >= " & "'" & RetDBDateFormat(tFromDate.Date) & "'" & " AND ORDDATE <= " & "'" & RetDBDateFormatTime(tToDate.Date) & "')"
            If tCust_ID.ToString.Trim.Length > 0 Then
                ' The unit number narrows the filter only when a customer code is also given;
                ' customer and unit conditions are prepended and joined with AND.
                If tUnitNo.ToString.Length > 0 Then
                    tStrSelectFilter = "CUST_ID = " & PrepareStr(tCust_ID.ToString) & " AND " & " UNITNO = " & PrepareStr(tUnitNo.ToString) & " AND " & tStrSelectFilter.ToString
                Else
                    tStrSelectFilter = "CUST_ID = " & PrepareStr(tCust_ID.ToString) & " AND " & tStrSelectFilter.ToString
                End If
            End If
            SysVar.TWOrderTable.ActiveIndex = "WORDER_UNITNO"
            ' The WORDER_UNITNO index is active before the filter is applied. The loops below rely
            ' on records of one customer and unit arriving next to each other.
            SysVar.TWOrderTable.SetFilter(tStrSelectFilter.ToString, True)
            SysVar.TWOrderTable.First()
            ' The outer loop handles one customer, the middle loop one unit and the inner loop one
            ' order per row. Each loop stops when its key changes or the table ends. For example,
            ' one customer with unit 1 holding two orders and unit 2 holding one produces six
            ' rows: two order rows, a blank row, one order row, a blank row and a grey row.
            Do While SysVar.TWOrderTable.EndOfTable = False
                tCustID = GetStrData(SysVar.TWOrderTable, "Cust_Id").ToString
                Do While GetStrData(SysVar.TWOrderTable, "Cust_Id").ToString = tCustID.ToString And SysVar.TWOrderTable.EndOfTable = False
                    tUnitNoX = GetStrData(SysVar.TWOrderTable, "UNITNO").ToString
                    Do While GetStrData(SysVar.TWOrderTable, "Cust_Id").ToString = tCustID.ToString And GetStrData(SysVar.TWOrderTable, "UnitNo").ToString = tUnitNoX.ToString And SysVar.TWOrderTable.EndOfTable = False
                        tOrderNum = GetInt64Data(SysVar.TWOrderTable, "OrderNum")
                        lblMsg.Text = "Processing Customer: " & tCustID.ToString.Trim
                        lblMsg.Refresh()
                        tCustName = ""
                        ' The customer is looked up for every order row. If the lookup fails, the
                        ' customer cell is left blank.
                        If SysVar.TCustomerTable.Find("CUST_ID:" & PrepareStr(tCustID.ToString), "CUSTOMER_CUSTID", False, False) Then
                            tCustName = GetStrData(SysVar.TCustomerTable, "Company").ToString.Trim & "  " & tCustID.ToString.Trim
                        End If
                        Rpt.Cells(i, 0).Text = tCustName.ToString.Trim
                        Rpt.Cells(i, 1).Text = GetStrData(SysVar.TWOrderTable, "UnitNo").ToString.Trim
                        Rpt.Cells(i, 2).Text = GetStrData(SysVar.TWOrderTable, "PONum").ToString.Trim
                        ' A null order date prints as a single space instead of a formatted date.
                        If SysVar.TWOrderTable.Get("OrdDate").IsNull = True Then
                            Rpt.Cells(i, 3).Text = " "
                        Else
                            Rpt.Cells(i, 3).Text = Format(SysVar.TWOrderTable.Get("OrdDate").Value, "MMM dd, yyyy")
                        End If
                        Rpt.Cells(i, 4).Text = tOrderNum
                        ' The "#########" format prints the invoice number as plain digits without
                        ' separators, and a zero invoice prints as empty text.
                        Rpt.Cells(i, 5).Text = Format(GetInt64Data(SysVar.TWOrderTable, "Invoice"), "#########")
                        Rpt.Rows(i).Style.Font = New Font("TIMES NEW ROMAN", 10, FontStyle.Regular)
                        i = i + 1
                        SysVar.TWOrderTable.Next()
                    Loop
                    ' A blank row spanning five of the six columns separates units of the same
                    ' customer.
                    Rpt.Cells(i, 0).SpanCols = 5
                    Rpt.Cells(i, 0).Text = " "
                    i = i + 1
                Loop
                ' A grey spanning row closes each customer group.
                Rpt.Cells(i, 0).SpanCols = 5
                Rpt.Rows(i).Style.BackColor = Color.FromArgb(225, 225, 225)
                i = i + 1
                ' When a customer code was entered, only the first customer group is printed,
                ' which the filter already limits to that customer.
                If tCust_ID.ToString.Trim.Length > 0 Then
                    Exit Do
                End If
            Loop
            '   formatting for the rows !
            Rpt.CellStyle.FontSize = 10
            Rpt.CellStyle.Padding.All = "1mm"
            '   draw table borders
            Rpt.Style.Borders.All = New C1.C1Preview.LineDef("1pt", Color.Black)
            Rpt.Style.GridLines.All = New C1.C1Preview.LineDef("1pt", Color.Black)
            Rpt.Style.GridLines.Horz = New C1.C1Preview.LineDef("1pt", Color.Black)
            Rpt.Style.GridLines.Vert = New C1.C1Preview.LineDef("1pt", Color.Black)
            '   add the table to the end of the report body.
            Pdoc.Body.Children.Add(Rpt)
            '   nothing
            Rpt = Nothing
            TableUp = Nothing
            i = 0
            tCustName = Nothing
            tCust_ID = Nothing
            tCustID = Nothing
            tUnitNo = Nothing
            tUnitNoX = Nothing
            tFromDate = Nothing
            tToDate = Nothing
            lblMsg.Visible = False
            ' The filter is removed and the table returned to its first record, because
            ' SysVar.TWOrderTable is shared with other code.
            SysVar.TWOrderTable.ResetFilter()
            SysVar.TWOrderTable.First()
        End With
        GC.Collect()
    End Sub

End Class
