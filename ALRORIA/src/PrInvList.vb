' Builds and shows a landscape report of closed invoices within a chosen invoice-date range,
' optionally limited to one customer and one unit number. The preview and print buttons check the
' two date pickers, then call PrintInvList to fill the shared Pdoc document, generate it and hand
' it to a PreviewNew window, clearing Pdoc afterwards so the next run starts from an empty
' document. PrintInvList filters the shared SysVar.TInvoiceTable, walks it one customer group at a
' time, writes detail, customer-total and grand-total rows into a table, and finally resets the
' filter. Customer code entry is checked against SysVar.TCustomerTable, and the unit number box is
' enabled only after a valid code is entered.
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports System
Imports System.Windows.Forms
Imports System.ComponentModel
Imports C1.C1Preview

Public Class PrInvList

#Region "Form/Screen Routines"
    ''' <summary>
    ''' Passes the chosen code back through the shared SysVar.iStrData, which is set to a single
    ''' space first so an old value from another lookup is not reused. The text box is changed only
    ''' when the dialog returns OK.
    ''' </summary>
    Private Sub LookCustomer()
        SysVar.iStrData = " "
        Dim dlg As LookCust = New LookCust(Me.txtCust_Code.Text.ToString, "CUSTID")
        If (dlg.ShowDialog = Windows.Forms.DialogResult.OK) Then
            Me.txtCust_Code.Text = SysVar.iStrData.ToString
        End If
        dlg.Dispose()
    End Sub
    ''' <summary>
    ''' Releases the preview document that the form owns, so it must not be used after the form
    ''' closes.
    ''' </summary>
    Private Sub PrInvList_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Me.Pdoc.Dispose()
        GC.Collect()
    End Sub

    ''' <summary>
    ''' Turns Enter into a Tab keystroke so Enter moves focus to the next control instead of
    ''' reaching the focused one.
    ''' </summary>
    Private Sub PrInvList_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If (e.KeyCode = Keys.Enter) Then
            e.Handled = True
            SendKeys.Send("{Tab}")
        End If
    End Sub

#End Region

    ''' <summary>
    ''' Starts with empty, upper-cased customer and unit boxes and a default range running from 30
    ''' days before today through today.
    ''' </summary>
    Private Sub PrInvList_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ToolTip.SetToolTip(Me.btnExit, "Close and Exit Print Invoice List (Closed)")
        ToolTip.SetToolTip(Me.btnPrint, "Print Closed Invoice List directly to Printer")
        ToolTip.SetToolTip(Me.btnPreview, "Preview Closed Invoice List")
        ToolTip.SetToolTip(Me.C1DFromDate, "Print From Invoice Date")
        ToolTip.SetToolTip(Me.C1DToDate, "Print To Invoice Date")
        ToolTip.SetToolTip(Me.ChkBadDebt, "Include Invoices Marked as Bad Debt")
        ToolTip.SetToolTip(Me.txtCust_Code, "Enter Customer Code - Press F5 or Double Click to Search / Browse Customer File")
        ToolTip.SetToolTip(Me.txtUnitNo, "Enter Customer Unit Number to print for.")

        txtCust_Code.Clear()
        txtUnitNo.Clear()
        txtCust_Code.CharacterCasing = CharacterCasing.Upper
        txtUnitNo.CharacterCasing = CharacterCasing.Upper

        C1DFromDate.Value = DateAdd(DateInterval.Day, -30, Now.Date)
        C1DToDate.Value = Now.Date

        System.Windows.Forms.Cursor.Current = Windows.Forms.Cursors.Default
    End Sub

    Private Sub btnExit_Click(sender As Object, e As EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Checks that both dates are set and that From is not after To, comparing date parts only so
    ''' equal dates pass. Then it builds the report and shows it modally. The three buttons stay
    ''' disabled until the preview closes, so the shared Pdoc cannot be rebuilt while it is
    ''' displayed.
    ''' </summary>
    Private Sub btnPreview_Click(sender As Object, e As EventArgs) Handles btnPreview.Click
        Dim StartDate As DateTime
        Dim EndDate As DateTime
        If Me.C1DToDate.ValueIsDbNull = True Then
            MsgBox("Error in To Invoice Date!", MsgBoxStyle.OkOnly, "TO Invoice Date Validation")
            Exit Sub
        End If
        If Me.C1DFromDate.ValueIsDbNull = True Then
            MsgBox("Error in From Invoice Date!", MsgBoxStyle.OkOnly, "From Invoice Date Validation")
            Exit Sub
        End If
        StartDate = Me.C1DFromDate.Value
        EndDate = Me.C1DToDate.Value
        If StartDate.Date > EndDate.Date Then
            MsgBox("Error in Invoice Date Range!", MsgBoxStyle.OkOnly, "Invoice Date Range Validation")
            Exit Sub
        Else
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
            Me.btnPreview.Enabled = False
            Me.btnExit.Enabled = False
            Me.btnPrint.Enabled = False
            PrintInvList()
            Me.Pdoc.Generate()
            Dim frmPV As PreviewNew = New PreviewNew(Me.Pdoc, "Print Invoice List (Closed)", False)
            frmPV.ShowDialog(Me)
            frmPV.Dispose()
            ' Empties Pdoc so the next PrintInvList call adds its table to a blank body instead of
            ' appending a second copy.
            Me.Pdoc.Clear()
            GC.Collect()
            Me.btnPreview.Enabled = True
            Me.btnExit.Enabled = True
            Me.btnPrint.Enabled = True
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
        End If
        StartDate = Nothing
        EndDate = Nothing
    End Sub

    ''' <summary>
    ''' Runs the same checks and build as btnPreview_Click but passes True to PreviewNew and opens
    ''' it with Show rather than ShowDialog. Focus then returns to this form and the buttons are
    ''' enabled again.
    ''' </summary>
    Private Sub btnPrint_Click(sender As Object, e As EventArgs) Handles btnPrint.Click
        Dim StartDate As DateTime
        Dim EndDate As DateTime
        If Me.C1DToDate.ValueIsDbNull = True Then
            MsgBox("Error in To Invoice Date!", MsgBoxStyle.OkOnly, "TO Invoice Date Validation")
            Exit Sub
        End If
        If Me.C1DFromDate.ValueIsDbNull = True Then
            MsgBox("Error in From Invoice Date!", MsgBoxStyle.OkOnly, "From Invoice Date Validation")
            Exit Sub
        End If
        StartDate = Me.C1DFromDate.Value
        EndDate = Me.C1DToDate.Value
        If StartDate.Date > EndDate.Date Then
            MsgBox("Error in Invoice Date Range!", MsgBoxStyle.OkOnly, "Invoice Date Range Validation")
            Exit Sub
        Else
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
            Me.btnPreview.Enabled = False
            Me.btnExit.Enabled = False
            Me.btnPrint.Enabled = False
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
            PrintInvList()
            Me.Pdoc.Generate()
            Dim FrmPV As PreviewNew = New PreviewNew(Me.Pdoc, "Print Invoice List (Closed)", True)
            FrmPV.Show(Me)
            FrmPV.Dispose()
            Me.Pdoc.Clear()
            GC.Collect()
            Me.Focus()
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
            Me.btnPreview.Enabled = True
            Me.btnExit.Enabled = True
            Me.btnPrint.Enabled = True
        End If
        StartDate = Nothing
        EndDate = Nothing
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

    ''' <summary>
    ''' An empty code is allowed and disables the unit box, which means all customers. A code that
    ''' is not found clears the box and sets e.Cancel, so focus cannot leave until a valid code or
    ''' an empty box is entered.
    ''' </summary>
    Private Sub txtCust_Code_Validating(sender As Object, e As CancelEventArgs) Handles txtCust_Code.Validating
        Dim StrCust As String = Me.txtCust_Code.Text.ToString.ToUpper.Trim()
        Me.lblCustName.ResetText()
        If StrCust.ToString.Length > 0 Then
            ' Codes shorter than 20 characters go through SysFunc.FillInSpace with width 20 before
            ' the lookup, the same width PrintInvList uses when it filters by CUST_ID.
            If StrCust.ToString.Length < 20 Then StrCust = SysFunc.FillInSpace(StrCust.ToString, 20)
            If SysVar.TCustomerTable.Find("CUST_ID:" + SysFunc.PrepareStr(StrCust.ToString), "CUSTOMER_CUSTID", False, False) = True Then
                Me.lblCustName.Text = DBFOpen.GetStrData(SysVar.TCustomerTable, "Company").ToString.Trim()
                ' A unit number is only meaningful once a real customer is chosen, so the box is
                ' enabled and cleared here.
                Me.txtUnitNo.Enabled = True
                Me.txtUnitNo.Clear()
            Else
                MsgBox("Customer Code NOT on File.", MsgBoxStyle.Critical, "Customer Code Validation")
                Me.txtCust_Code.Clear()
                Me.txtUnitNo.Enabled = False
                Me.txtUnitNo.Clear()
                e.Cancel = True
            End If
        Else
            Me.txtUnitNo.Enabled = False
        End If
        StrCust = Nothing
    End Sub

    ''' <summary>
    ''' Builds the whole report into Pdoc: rt1 becomes the page header on every page, and rt2 holds
    ''' one grey customer row, the invoice rows, a blank row, a totals row and a grey spacer for
    ''' each customer that has qualifying invoices. Grand totals and a summary line follow at the
    ''' end. The caller must run Pdoc.Generate afterwards.
    ''' </summary>
    Private Sub PrintInvList()
        Dim yCount As Integer = 0
        Dim strCustName As String = ""
        Dim strCustCode As String = ""
        Dim strCurCustCode As String = ""
        Dim strUnitNo As String = ""

        ' Both arrays have indexes 0 to 10 and index 0 is never used. hc holds the running totals
        ' for one customer and te the grand totals. Slots 1 to 10 are Parts, Labour, SubTot, Gst,
        ' Pst, OtherTax1, OtherTax2, Total, OutStand, Supplies.
        Dim hc(10) As Double
        Dim te(10) As Double

        strCustCode = Me.txtCust_Code.Text.ToString.Trim
        If strCustCode.ToString.Length > 0 Then
            ' An empty code means every customer, and a non-empty one is widened to 20 characters
            ' so it matches the CUST_ID filter value.
            If strCustCode.ToString.Length < 20 Then
                strCustCode = SysFunc.FillInSpace(strCustCode.ToString, 20)
            End If
        End If
        strUnitNo = Me.txtUnitNo.Text.ToString.Trim
        If strUnitNo.ToString.Length > 0 Then
            ' The unit number is widened to 15 characters, matching the width used in the UNITNO
            ' filter.
            If strUnitNo.ToString.Length < 15 Then
                strUnitNo = SysFunc.FillInSpace(strUnitNo.ToString, 15)
            End If
        End If

        Dim rt1 As RenderTable = New RenderTable(Me.Pdoc) 'Header
        Dim rt2 As RenderTable = New RenderTable(Me.Pdoc) 'INVOICE DATA

        Me.Pdoc.PageLayout.PageSettings.Landscape = True
        Me.Pdoc.PageLayout.PageSettings.BottomMargin = ".3in"
        Me.Pdoc.PageLayout.PageSettings.TopMargin = ".3in"
        Me.Pdoc.PageLayout.PageSettings.RightMargin = ".3in"
        Me.Pdoc.PageLayout.PageSettings.LeftMargin = ".3in"
        Me.Pdoc.Style.FontName = "Times New Roman"

        ' Moves to the first system-value record so the company name read below comes from it.
        SysVar.TSysValueTable.First()
        Me.Pdoc.PageLayout.PageHeader = rt1

        rt1.Cols(0).SizingMode = TableSizingModeEnum.Auto ' Start Spacing the Columns
        rt1.Cols(1).SizingMode = TableSizingModeEnum.Auto
        rt1.Cols(2).SizingMode = TableSizingModeEnum.Auto

        rt1.Style.Spacing.Bottom = "2mm"
        rt1.Cols(0).Style.TextAlignHorz = AlignHorzEnum.Left
        rt1.Cols(1).Style.TextAlignHorz = AlignHorzEnum.Center
        rt1.Cols(2).Style.TextAlignHorz = AlignHorzEnum.Right

        rt1.Cells(0, 0).SpanCols = 3
        rt1.Cells(0, 0).Style.TextAlignHorz = AlignHorzEnum.Center
        rt1.Cells(0, 0).Text = DBFOpen.GetStrData(SysVar.TSysValueTable, "Company").ToString.Trim()
        rt1.Cells(0, 0).Style.FontSize = 12
        rt1.Cells(0, 0).Style.FontBold = True
        rt1.Cells(0, 0).Style.FontUnderline = True

        rt1.Cells(1, 0).Text = "Date: " & Format(Now.Date, "MMM dd, yyyy")
        rt1.Cells(1, 0).Style.FontSize = 10
        rt1.Cells(1, 0).Style.FontBold = True

        rt1.Cells(1, 1).Text = "INVOICE LIST (CLOSED) BY INVOICE DATE"
        rt1.Cells(1, 1).Style.FontSize = 10
        rt1.Cells(1, 1).Style.FontBold = True

        ' [PageNo] and [PageCount] are C1 Preview tags that are filled in when the document is
        ' generated, so each page shows its own number.
        rt1.Cells(1, 2).Text = "Page: " & "[PageNo] of  [PageCount]"
        rt1.Cells(1, 2).Style.FontSize = 10
        rt1.Cells(1, 2).Style.FontBold = True

        rt1.Cells(2, 0).SpanCols = 3
        rt1.Cells(2, 0).Style.TextAlignHorz = AlignHorzEnum.Center
        rt1.Cells(2, 0).Text = "From Invoice Date: " & Format(Me.C1DFromDate.Value, "MMM dd, yyyy") _
                             & " TO: " & Format(Me.C1DToDate.Value, "MMM dd, yyyy")
        rt1.Cells(2, 0).Style.FontSize = 10
        rt1.Cells(2, 0).Style.FontBold = True

        'Start with Table2 for Invoice Details
        yCount = 0

        ' Marks row 0 as a repeating header, so the column titles print again at the top of every
        ' page.
        rt2.RowGroups(0, 1).PageHeader = True
        rt2.Cells(0, 0).Text = "INV. DATE"
        rt2.Cells(0, 1).Text = "INVOICE"
        rt2.Cells(0, 2).Text = "PARTS"
        ' Only the spelling of the labour column title changes here, and the GST title is taken
        ' from SysFunc.GetTaxText given the To date text.
        rt2.Cells(0, 3).Text = IIf(SysFunc.RetIsItUS, "LABOR", "LABOUR")
        rt2.Cells(0, 4).Text = "SUB-TOTAL"

        rt2.Cells(0, 5).Text = SysFunc.GetTaxText("GST", Me.C1DToDate.Text).ToString.Trim
        rt2.Cells(0, 6).Text = SysVar.iPstText.ToString.Trim
        rt2.Cells(0, 7).Text = SysVar.iOtherTax1Text.ToString.Trim
        rt2.Cells(0, 8).Text = SysVar.iOtherTax2Text.ToString.Trim
        rt2.Cells(0, 9).Text = "SUPPLIES"
        rt2.Cells(0, 10).Text = "TOTAL"
        rt2.Cells(0, 11).Text = "BALANCE"

        ' Widths add up to 10.6 inches, which fits the landscape page with 0.3 inch side margins.
        rt2.Cols(0).Width = 0.9
        rt2.Cols(1).Width = 0.7
        rt2.Cols(2).Width = 0.9
        rt2.Cols(3).Width = 0.9
        rt2.Cols(4).Width = 0.9
        rt2.Cols(5).Width = 0.8
        rt2.Cols(6).Width = 0.8
        rt2.Cols(7).Width = 0.95
        rt2.Cols(8).Width = 1.05
        rt2.Cols(9).Width = 0.8
        rt2.Cols(10).Width = 1.0
        rt2.Cols(11).Width = 0.9
        rt2.Rows(0).Style.Font = New System.Drawing.Font("TIMES NEW ROMAN", 8, FontStyle.Bold)
        rt2.Rows(0).Style.TextAlignVert = AlignVertEnum.Center
        rt2.Rows(0).Style.TextAlignHorz = AlignHorzEnum.Center
        rt2.Rows(0).Style.BackColor = Color.FromArgb(225, 225, 225)
        rt2.Cols(2).Style.TextAlignHorz = AlignHorzEnum.Right
        rt2.Cols(3).Style.TextAlignHorz = AlignHorzEnum.Right
        rt2.Cols(4).Style.TextAlignHorz = AlignHorzEnum.Right
        rt2.Cols(5).Style.TextAlignHorz = AlignHorzEnum.Right
        rt2.Cols(6).Style.TextAlignHorz = AlignHorzEnum.Right
        rt2.Cols(7).Style.TextAlignHorz = AlignHorzEnum.Right
        rt2.Cols(8).Style.TextAlignHorz = AlignHorzEnum.Right
        rt2.Cols(9).Style.TextAlignHorz = AlignHorzEnum.Right
        rt2.Cols(10).Style.TextAlignHorz = AlignHorzEnum.Right
        rt2.Cols(11).Style.TextAlignHorz = AlignHorzEnum.Right

        ' Detail rows start at 1 because row 0 holds the column titles.
        yCount = 1
        Dim StartDate As DateTime
        Dim EndDate As DateTime
        Dim InvNo As Long = 0
        Dim TotInv As Long
        Dim hasData As Boolean
        Dim FoundData As Boolean
        Dim DocTotCount As Integer = 0

        For TotInv = 1 To 10
            te(TotInv) = 0
        Next

        Me.lblMsg.Visible = True
        Me.lblMsg.Text = "Processing Invoice List..."
        Me.lblMsg.Refresh()

        ' StartDate takes the To date and EndDate the From date, so in the filters below EndDate
        ' is the lower bound and StartDate the upper bound.
        StartDate = Me.C1DToDate.Value
        EndDate = Me.C1DFromDate.Value

        SysVar.TInvoiceTable.ActiveIndex = "INVOICE_CUSTINV"

        ' Picks one of three filters: date range plus customer and unit, date range plus customer,
        ' or date range only. Customer and unit values pass through SysFunc.PrepareStr before they
        ' are put into the filter text.
        If strCustCode.ToString.Trim.Length > 0 Then
            If strUnitNo.ToString.Length > 0 Then
                SysVar.TInvoiceTable.SetFilter("(INVDATE >= " + "'" +
                                               SysFunc.RetDBDateFormat(EndDate.Date) + "'" +
                                               " AND INVDATE <= " + "'" +
                                               SysFunc.RetDBDateFormatTime(StartDate.Date) + "'" +
                                               ") AND CUST_ID = " + SysFunc.PrepareStr(strCustCode.ToString) + " AND  " +
                                               "UNITNO = " + SysFunc.PrepareStr(strUnitNo.ToString), True)
            Else
                SysVar.TInvoiceTable.SetFilter("(INVDATE >= " + "'" +
                                               SysFunc.RetDBDateFormat(EndDate.Date) + "'" +
                                               " AND INVDATE <= " + "'" +
                                               SysFunc.RetDBDateFormatTime(StartDate.Date) + "'" +
                                               ") AND CUST_ID = " + SysFunc.PrepareStr(strCustCode.ToString), True)
            End If
        Else
            SysVar.TInvoiceTable.SetFilter("INVDATE >= " + "'" + SysFunc.RetDBDateFormat(EndDate.Date) + "'" +
                                           " AND INVDATE <= " + "'" + SysFunc.RetDBDateFormatTime(StartDate.Date) + "'", True)
        End If

        SysVar.TInvoiceTable.ActiveIndex = "INVOICE_CUSTINV"
        ' Each pass of the outer loop handles one customer. The inner loop reads rows while the
        ' trimmed Cust_Id still equals the first row's value, so rows are grouped only when they
        ' are next to each other in the INVOICE_CUSTINV order.
        SysVar.TInvoiceTable.First()
        While SysVar.TInvoiceTable.EndOfTable = False
            For TotInv = 1 To 10
                hc(TotInv) = 0
            Next
            hasData = False
            strCurCustCode = GetStrData(SysVar.TInvoiceTable, "Cust_Id").ToString
            While (GetStrData(SysVar.TInvoiceTable, "Cust_Id").ToString.Trim = strCurCustCode.ToString.Trim) And (Not SysVar.TInvoiceTable.EndOfTable)
                FoundData = True
                ' A row is printed only if it is not voided, its InvStat is not OPEN, and it is
                ' not bad debt unless the bad-debt box is checked.
                If Not Me.ChkBadDebt.Checked = True AndAlso DBFOpen.GetBooleanData(SysVar.TInvoiceTable, "BadDebt") = True Then
                    FoundData = False
                End If
                If GetStrData(SysVar.TInvoiceTable, "InvStat").ToString.Trim.ToUpper = "OPEN" Then
                    FoundData = False
                End If
                If GetBooleanData(SysVar.TInvoiceTable, "Void") = True Then
                    FoundData = False
                End If
                If FoundData Then
                    InvNo = GetInt64Data(SysVar.TInvoiceTable, "Invoice")
                    ' The customer heading row is written only when the first qualifying invoice
                    ' is found, so a customer whose rows are all filtered out gets no heading and
                    ' no totals.
                    If hasData = False Then
                        hasData = True
                        Me.lblMsg.Text = "Processing Customer: " & strCurCustCode.ToString.Trim
                        Me.lblMsg.Refresh()
                        rt2.Cells(yCount, 0).Style.Font = New System.Drawing.Font("TIMES NEW ROMAN", 9, FontStyle.Bold)
                        rt2.Rows(yCount).Style.BackColor = Color.FromArgb(225, 225, 225)
                        ' The heading cell spans 11 of the 12 columns.
                        rt2.Cells(yCount, 0).SpanCols = 11 'Start of the Customer offset
                        strCustName = ""
                        If SysVar.TCustomerTable.Find("CUST_ID:" + SysFunc.PrepareStr(strCurCustCode.ToString), "CUSTOMER_CUSTID", False, False) = True Then
                            strCustName = DBFOpen.GetStrData(SysVar.TCustomerTable, "Company").ToString.Trim & "  " & strCurCustCode.ToString.Trim
                        End If
                        If strUnitNo.ToString.Length > 0 Then
                            strCustName = strCustName.ToString & "   UNIT #: " & strUnitNo.ToString.Trim
                        End If
                        rt2.Cells(yCount, 0).Text = strCustName.ToString
                        yCount = yCount + 1
                    End If

                    If SysVar.TInvoiceTable.Get("InvDate").IsNull Then
                        rt2.Cells(yCount, 0).Text = " "
                    Else
                        rt2.Cells(yCount, 0).Text = Format(SysVar.TInvoiceTable.Get("InvDate").Value, "MMM dd, yyyy")
                    End If

                    rt2.Cells(yCount, 1).Text = InvNo
                    ' The amount format adds grouping and two decimals, so 1234.5 prints as
                    ' $1,234.50.
                    rt2.Cells(yCount, 2).Text = Format(GetDoubleData(SysVar.TInvoiceTable, "Parts"), "$###,###,##0.00")
                    rt2.Cells(yCount, 3).Text = Format(GetDoubleData(SysVar.TInvoiceTable, "Labour"), "$###,###,##0.00")
                    rt2.Cells(yCount, 4).Text = Format(GetDoubleData(SysVar.TInvoiceTable, "SubTot"), "$###,###,##0.00")
                    rt2.Cells(yCount, 5).Text = Format(GetDoubleData(SysVar.TInvoiceTable, "Gst"), "$###,###,##0.00")
                    rt2.Cells(yCount, 6).Text = Format(GetDoubleData(SysVar.TInvoiceTable, "Pst"), "$###,###,##0.00")
                    rt2.Cells(yCount, 7).Text = Format(GetDoubleData(SysVar.TInvoiceTable, "OtherTax1"), "$###,###,##0.00")
                    rt2.Cells(yCount, 8).Text = Format(GetDoubleData(SysVar.TInvoiceTable, "OtherTax2"), "$###,###,##0.00")
                    rt2.Cells(yCount, 9).Text = Format(GetDoubleData(SysVar.TInvoiceTable, "Supplies"), "$###,###,##0.00")

                    rt2.Cells(yCount, 10).Text = Format(GetDoubleData(SysVar.TInvoiceTable, "Total"), "$###,###,##0.00")
                    rt2.Cells(yCount, 11).Text = Format(GetDoubleData(SysVar.TInvoiceTable, "Outstand"), "$###,###,##0.00")
                    rt2.Rows(yCount).Style.Font = New System.Drawing.Font("TIMES NEW ROMAN", 8, FontStyle.Regular)

                    ' Each customer total is rounded to 2 decimals after every addition, so binary
                    ' drift cannot build up. For example, 0.1 plus 0.2 is stored as
                    ' 0.30000000000000004 and rounds back to 0.3.
                    hc(1) = hc(1) + GetDoubleData(SysVar.TInvoiceTable, "Parts")
                    hc(2) = hc(2) + GetDoubleData(SysVar.TInvoiceTable, "Labour")
                    hc(3) = hc(3) + GetDoubleData(SysVar.TInvoiceTable, "SubTot")
                    hc(4) = hc(4) + GetDoubleData(SysVar.TInvoiceTable, "Gst")
                    hc(5) = hc(5) + GetDoubleData(SysVar.TInvoiceTable, "Pst")
                    hc(6) = hc(6) + GetDoubleData(SysVar.TInvoiceTable, "OtherTax1")
                    hc(7) = hc(7) + GetDoubleData(SysVar.TInvoiceTable, "OtherTax2")
                    hc(8) = hc(8) + GetDoubleData(SysVar.TInvoiceTable, "Total")
                    hc(9) = hc(9) + GetDoubleData(SysVar.TInvoiceTable, "OutStand")
                    hc(10) = hc(10) + GetDoubleData(SysVar.TInvoiceTable, "Supplies")
                    For TotInv = 1 To 10
                        hc(TotInv) = Math.Round(hc(TotInv), 2)
                    Next
                    ' The invoice count in the summary skips invoices whose Total is zero,
                    ' although those rows are still printed and added to the totals.
                    If GetDoubleData(SysVar.TInvoiceTable, "Total") <> 0 Then
                        DocTotCount = DocTotCount + 1
                    End If
                    yCount = yCount + 1
                End If
                ' The cursor moves forward for every row, printed or not, so the inner loop always
                ' reaches the next customer or the end of the table.
                SysVar.TInvoiceTable.Next()
            End While
            ' Closes a customer block with a blank full-width row and then the totals row.
            ' Supplies (hc(10)) prints in column 9, before Total, to match the column titles.
            If hasData Then
                rt2.Cells(yCount, 0).SpanCols = 12
                yCount = yCount + 1
                rt2.Cells(yCount, 0).SpanCols = 2
                rt2.Rows(yCount).Style.Font = New System.Drawing.Font("TIMES NEW ROMAN", 8, FontStyle.Bold)
                rt2.Cells(yCount, 0).Text = " CUSTOMER TOTALS:"
                rt2.Cells(yCount, 2).Text = Format(hc(1), "$###,###,##0.00")
                rt2.Cells(yCount, 3).Text = Format(hc(2), "$###,###,##0.00")
                rt2.Cells(yCount, 4).Text = Format(hc(3), "$###,###,##0.00")
                rt2.Cells(yCount, 5).Text = Format(hc(4), "$###,###,##0.00")
                rt2.Cells(yCount, 6).Text = Format(hc(5), "$###,###,##0.00")
                rt2.Cells(yCount, 7).Text = Format(hc(6), "$###,###,##0.00")
                rt2.Cells(yCount, 8).Text = Format(hc(7), "$###,###,##0.00")
                rt2.Cells(yCount, 9).Text = Format(hc(10), "$###,###,##0.00")
                rt2.Cells(yCount, 10).Text = Format(hc(8), "$###,###,##0.00")
                rt2.Cells(yCount, 11).Text = Format(hc(9), "$###,###,##0.00")
                yCount = yCount + 1
                ' Customer totals are added into the grand totals and rounded again, so a grand
                ' total is the rounded sum of already-rounded customer totals.
                For TotInv = 1 To 10
                    te(TotInv) = te(TotInv) + hc(TotInv)
                    te(TotInv) = Math.Round(te(TotInv), 2)
                Next
                rt2.Rows(yCount).Style.BackColor = Color.FromArgb(225, 225, 225)
                yCount = yCount + 1
                hasData = False
            End If

            ' With a customer code, the filter already limits rows to that customer, so the loop
            ' stops after the first group.
            If strCustCode.ToString.Trim.Length > 0 Then
                Exit While
            End If
        End While

        ' The grand totals row is written even when nothing matched, and then every amount shows
        ' $0.00.
        rt2.Cells(yCount, 0).SpanCols = 12
        yCount = yCount + 1
        rt2.Rows(yCount).Style.Font = New System.Drawing.Font("TIMES NEW ROMAN", 8, FontStyle.Bold)
        rt2.Cells(yCount, 0).SpanCols = 2
        rt2.Cells(yCount, 0).Text = " GRAND TOTALS:"
        rt2.Cells(yCount, 2).Text = Format(te(1), "$###,###,##0.00")
        rt2.Cells(yCount, 3).Text = Format(te(2), "$###,###,##0.00")
        rt2.Cells(yCount, 4).Text = Format(te(3), "$###,###,##0.00")
        rt2.Cells(yCount, 5).Text = Format(te(4), "$###,###,##0.00")
        rt2.Cells(yCount, 6).Text = Format(te(5), "$###,###,##0.00")
        rt2.Cells(yCount, 7).Text = Format(te(6), "$###,###,##0.00")
        rt2.Cells(yCount, 8).Text = Format(te(7), "$###,###,##0.00")
        rt2.Cells(yCount, 9).Text = Format(te(10), "$###,###,##0.00")
        rt2.Cells(yCount, 10).Text = Format(te(8), "$###,###,##0.00")
        rt2.Cells(yCount, 11).Text = Format(te(9), "$###,###,##0.00")
        yCount = yCount + 1
        rt2.Cells(yCount, 0).Text = "  "
        rt2.Cells(yCount, 2).Text = "  "
        yCount = yCount + 1
        rt2.Rows(yCount).Style.Font = New System.Drawing.Font("TIMES NEW ROMAN", 10, FontStyle.Bold)
        rt2.Cells(yCount, 0).SpanCols = 12
        ' TOTAL PAID is worked out as Total minus OutStand. For example, invoices totalling
        ' $1,000.00 with $250.00 still owing show a paid amount of $750.00.
        rt2.Cells(yCount, 0).Text = "TOTAL INVOICED: " & Format(te(8), "$###,###,##0.00") & _
                                    "        TOTAL PAID: " & Format((te(8) - te(9)), "$###,###,##0.00") & _
                                    "              BALANCE: " & Format(te(9), "$###,###,##0.00") & _
                                    "     TOTAL # OF INVOICES: " & DocTotCount
        ' Cell font, padding, borders and grid lines are set after the rows are filled, but they
        ' still apply to the whole table when the document is generated.
        rt2.CellStyle.FontSize = 9
        rt2.CellStyle.Padding.All = "1mm"
        rt2.Style.Borders.All = New LineDef("1pt", Color.Black)
        rt2.Style.GridLines.All = New LineDef("1pt", Color.Black)
        rt2.Style.GridLines.Horz = New LineDef("1pt", Color.Black)
        rt2.Style.GridLines.Vert = New LineDef("1pt", Color.Black)

        ' Only rt2 goes into the body, because rt1 is already attached as the page header.
        Me.Pdoc.Body.Children.Add(rt2)

        rt2 = Nothing
        rt1 = Nothing
        yCount = 0
        strCustName = Nothing
        strCustCode = Nothing
        strCurCustCode = Nothing
        strUnitNo = Nothing

        '==============================================================
        hc = Nothing
        te = Nothing
        StartDate = Nothing
        EndDate = Nothing
        InvNo = Nothing
        TotInv = Nothing
        hasData = Nothing
        FoundData = Nothing
        DocTotCount = Nothing
        '==============================================================
        Me.lblMsg.Visible = False  'Processing Invoice List...
        ' SysVar.TInvoiceTable is shared with the rest of the program, so its filter is removed
        ' and the cursor is moved back to the first row before leaving.
        SysVar.TInvoiceTable.ResetFilter()
        SysVar.TInvoiceTable.First()
        GC.Collect()
    End Sub

End Class
