' Builds a printable sales tax summary for a transaction date range, optionally limited to one
' customer, and shows it through PreviewNew. The Preview and Print handlers check the two date
' pickers, call PrintSumm to fill the form's shared Pdoc, generate it, pass it to PreviewNew, then
' clear Pdoc so the next run starts empty. PrintSumm makes three filtered passes: closed, non-void
' invoices by INVDATE, bad-debt invoices by ASOFBD scaled to their unpaid share, and cash records
' by TRANSDATE. The customer code box is checked against TCustomerTable when focus leaves it, and
' F5 or a double-click opens LookCust, which hands its choice back through SysVar.iStrData.
Option Strict Off
Option Explicit On

Imports C1.Win.C1Preview
Imports System.ComponentModel

Public Class PrTaxSub

#Region " Look Customer "

    ''' <summary>
    ''' Opens LookCust seeded with the current code and "CUSTID", and copies SysVar.iStrData into
    ''' the code box only on an OK result. The shared field is set to a space first, so whatever
    ''' value is left there after the dialog is the one that gets copied.
    ''' </summary>
    Private Sub LookCustomer()

        SysVar.iStrData = " "

        Dim frmLookCust As LookCust = New LookCust(txtCust_Code.Text.ToString, "CUSTID")

        If frmLookCust.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ' Only the text is set here; the customer name label is filled later by
            ' txtCust_Code_Validating when focus leaves the box.
            txtCust_Code.Text = SysVar.iStrData.ToString
        End If
        ' A form shown with ShowDialog is not disposed when it closes, so it is released here
        ' explicitly.
        frmLookCust.Dispose()

    End Sub

#End Region

#Region "Form Closing"


    ''' <summary>
    ''' Pdoc is reused by every preview and print run and only cleared between runs; it is disposed
    ''' here, once, when the form closes.
    ''' </summary>
    Private Sub PrTaxSub_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        Pdoc.Dispose()
        GC.Collect()

    End Sub

#End Region

#Region "Enable Control keys"
    ''' <summary>
    ''' Turns Enter into Tab so the user can step through the fields. The form sees keys typed into
    ''' child controls only when its KeyPreview property is on.
    ''' </summary>
    Private Sub PrTaxSub_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Windows.Forms.Keys.Enter Then
            e.Handled = True
            SendKeys.Send("{Tab}")
        End If

    End Sub

#End Region

    ''' <summary>
    ''' "TRANS" enables both pickers with a default range that starts 30 days before today and ends
    ''' today; any other value empties both pickers and leaves them disabled.
    ''' </summary>
    Private Sub EnableDates(ByVal cWhich As String)

        If cWhich = "TRANS" Then
            C1DFromDate.Enabled = True
            ' Now.Date drops the time of day, so with the to-date of today the default range
            ' covers 31 calendar days, both ends included.
            C1DFromDate.Value = DateAdd(DateInterval.Day, -30, Now.Date)
            C1DToDate.Enabled = True
            C1DToDate.Value = Now.Date
        Else
            C1DToDate.Enabled = True
            C1DToDate.Clear()
            C1DToDate.Enabled = False
            C1DFromDate.Enabled = True
            C1DFromDate.Clear()
            C1DFromDate.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Sets the same 30-day default range as EnableDates("TRANS") but leaves the pickers' Enabled
    ''' state as it is. The customer box starts empty, which PrintSumm reads as all customers.
    ''' </summary>
    Private Sub PrTaxSub_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ToolTip.SetToolTip(Me.btnExit, "Close and Exit Print Sales Tax Submission by Transaction Date Range")
        ToolTip.SetToolTip(Me.btnPrint, "Print Sales Tax Submission by Transaction Date directly to Printer")
        ToolTip.SetToolTip(Me.btnPreview, "Preview Sales Tax Submission by Transaction Date")
        ToolTip.SetToolTip(Me.C1DFromDate, "Print From Transaction Date")
        ToolTip.SetToolTip(Me.C1DToDate, "Print To Transaction Date")
        ToolTip.SetToolTip(Me.txtCust_Code, "Enter Customer Code - Press F5 or Double Click to Search / Browse Customer File")

        txtCust_Code.Clear()

        C1DFromDate.Value = DateAdd(DateInterval.Day, -30, Now.Date)
        C1DToDate.Value = Now.Date

        Cursor.Current = Cursors.Default

    End Sub

#Region "Button Clicks"
    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Checks the to-date, then the from-date, then their order. Any failure shows a message and
    ''' returns before PrintSumm is called, so Pdoc is not touched.
    ''' </summary>
    Private Sub btnPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPreview.Click

        If C1DToDate.ValueIsDbNull = True Then
            MsgBox("Error in To Transaction Date!", MsgBoxStyle.OkOnly, "TO Transaction Date Validation")
            Return
        End If

        If C1DFromDate.ValueIsDbNull = True Then
            MsgBox("Error in From Transaction Date!", MsgBoxStyle.OkOnly, "From Transaction Date Validation")
            Return
        End If

        Dim dTempFD As Date = CDate(C1DFromDate.Value)
        Dim dTempTD As Date = CDate(C1DToDate.Value)

        ' Only the date parts are compared, so an equal from and to date passes and gives a
        ' one-day report.
        If dTempFD.Date > dTempTD.Date Then
            MsgBox("Error in Transaction Date Range!", MsgBoxStyle.OkOnly, "Transaction Date Range Validation")
            dTempFD = System.DateTime.MinValue
            dTempTD = System.DateTime.MinValue
            Return
        End If

        Dim sTemp As String = "Print Sales Tax Submission by Transaction Date"

        sTemp = "Print Sales Tax Submission by Transaction Date"

        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor

        ' The buttons stay disabled while Pdoc is built and shown, so a second click cannot add
        ' another set of tables to the same shared document.
        btnPreview.Enabled = False
        btnExit.Enabled = False
        btnPrint.Enabled = False

        ' PrintSumm only adds the header and body tables to Pdoc; Generate then lays them out into
        ' pages, so the two calls must run in this order.
        PrintSumm()

        Pdoc.Generate()

        ' The third argument is False here and True in btnPrint_Click; this flag is the only
        ' difference in how the two handlers create PreviewNew.
        Dim PrMethod As PreviewNew = New PreviewNew(Pdoc, sTemp.ToString, False)

        ' ShowDialog blocks until the preview closes, so the Dispose and Pdoc.Clear that follow
        ' run after the user is done with the document.
        PrMethod.ShowDialog(Me)
        PrMethod.Dispose()

        ' Clearing Pdoc empties it for the next run, because PrintSumm appends its table to
        ' Pdoc.Body.Children each time it is called.
        Pdoc.Clear()
        GC.Collect()

        btnPreview.Enabled = True
        btnExit.Enabled = True
        btnPrint.Enabled = True

        dTempFD = System.DateTime.MinValue
        dTempTD = System.DateTime.MinValue

        sTemp = Nothing

        Cursor.Current = Cursors.Default

    End Sub

    ''' <summary>
    ''' Uses the same checks and build steps as btnPreview_Click, but creates PreviewNew with True
    ''' and shows it non-modally.
    ''' </summary>
    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click

        If C1DToDate.ValueIsDbNull = True Then
            MsgBox("Error in To Transaction Date!", MsgBoxStyle.OkOnly, "TO Transaction Date Validation")
            Return
        End If

        If C1DFromDate.ValueIsDbNull = True Then
            MsgBox("Error in From Transaction Date!", MsgBoxStyle.OkOnly, "From Transaction Date Validation")
            Return
        End If

        Dim dTempFD As Date = CDate(C1DFromDate.Value)
        Dim dTempTD As Date = CDate(C1DToDate.Value)

        If dTempFD.Date > dTempTD.Date Then
            MsgBox("Error in Transaction Date Range!", MsgBoxStyle.OkOnly, "Transaction Date Range Validation")
            dTempFD = System.DateTime.MinValue
            dTempTD = System.DateTime.MinValue
            Return
        End If

        Dim sTemp As String = "Print Sales Tax Submission by Transaction Date"

        sTemp = "Print Sales Tax Submission by Transaction Date"

        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor

        btnPreview.Enabled = False
        btnExit.Enabled = False
        btnPrint.Enabled = False

        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor

        PrintSumm()

        Pdoc.Generate()

        Dim PrMethod As PreviewNew = New PreviewNew(Pdoc, sTemp.ToString, True)

        ' Show returns without waiting, so the Dispose, Pdoc.Clear and button re-enabling below
        ' run as soon as PreviewNew is displayed.
        PrMethod.Show(Me)
        PrMethod.Dispose()

        Pdoc.Clear()
        GC.Collect()

        ' Moves focus back to this form after the non-modal PreviewNew window opens.
        Me.Focus()

        Cursor.Current = Cursors.Default

        btnPreview.Enabled = True
        btnExit.Enabled = True
        btnPrint.Enabled = True

        dTempFD = System.DateTime.MinValue
        dTempTD = System.DateTime.MinValue

    End Sub

#End Region

#Region "Text Box Code - Double Click / Key Down"

    Private Sub txtCust_Code_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCust_Code.DoubleClick
        LookCustomer()
    End Sub

    ''' <summary>
    ''' e.Handled marks F5 as consumed once the lookup has been opened.
    ''' </summary>
    Private Sub txtCust_Code_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCust_Code.KeyDown

        If e.KeyCode = Windows.Forms.Keys.F5 Then
            e.Handled = True
            LookCustomer()
        End If

    End Sub

    ''' <summary>
    ''' Checks the code against TCustomerTable using index CUSTOMER_CUSTID and the same 20-wide
    ''' FillInSpace form that PrintSumm builds. An empty box passes without a lookup and means all
    ''' customers. An unknown code is cleared and the focus change is cancelled.
    ''' </summary>
    Private Sub txtCust_Code_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtCust_Code.Validating

        Dim iStr As String

        ' The upper-cased, trimmed copy is used only for the lookup; the text box keeps the text
        ' as it was typed.
        iStr = txtCust_Code.Text.ToString.ToUpper.Trim


        ' The label is cleared before any checks, so an empty or rejected code never keeps a
        ' previous customer's name.
        lblCustName.ResetText()

        If iStr.ToString.Length > 0 Then

            If iStr.ToString.Length < 20 Then
                iStr = SysFunc.FillInSpace(iStr.ToString, 20)
            End If

            If TCustomerTable.Find("CUST_ID:" & SysFunc.PrepareStr(iStr.ToString), "CUSTOMER_CUSTID", False, False) = True Then
                lblCustName.Text = GetStrData(TCustomerTable, "Company").ToString.Trim
            Else
                MsgBox("Customer Code NOT on File.", MsgBoxStyle.Critical, "Customer Code Validation")
                txtCust_Code.Clear()
                ' Cancelling keeps focus in the box. Because the text has just been cleared, the
                ' next attempt to leave is accepted as all customers.
                e.Cancel = True
            End If

        End If

        iStr = Nothing

    End Sub

#End Region

#Region "Print Summary File to PDF"

    ''' <summary>
    ''' Adds a repeating page header (rdMain) and a four-column body table (rdBody) to Pdoc; the
    ''' caller then runs Generate. NetDue holds posted totals and CreditMemo holds write-offs, using
    ''' slots 1 to 12. The slots are 1 parts, 2 labour, 3 supplies, 4 discount, 5 sub-total, 6
    ''' interest, 7 GST, 8 PST, 9 OtherTax1, 10 OtherTax2, 11 grand total and 12 receipts.
    ''' </summary>
    Private Sub PrintSumm()

        Dim iCnt As Integer = 0
        Dim sCustName As String = ""
        Dim sCust As String = ""
        ' Visual Basic array bounds are upper indexes, so (13) gives elements 0 through 13; the
        ' code never uses index 0.
        Dim NetDue(13) As Double
        Dim dDeposits As Double = 0
        Dim CreditMemo(13) As Double

        ' The code is trimmed but not upper-cased, then padded to 20 with FillInSpace so it
        ' matches the key form used in txtCust_Code_Validating.
        sCust = txtCust_Code.Text.ToString.Trim

        If sCust.ToString.Length > 0 Then
            If sCust.ToString.Length < 20 Then
                sCust = SysFunc.FillInSpace(sCust.ToString, 20)
            End If
        End If

        Dim rdMain As C1.C1Preview.RenderTable = New C1.C1Preview.RenderTable(Pdoc)
        Dim rdBody As C1.C1Preview.RenderTable = New C1.C1Preview.RenderTable(Pdoc)

        Pdoc.PageLayout.PageSettings.BottomMargin = ".3in"
        Pdoc.PageLayout.PageSettings.TopMargin = ".3in"
        Pdoc.PageLayout.PageSettings.RightMargin = ".3in"
        Pdoc.PageLayout.PageSettings.LeftMargin = ".3in"

        Pdoc.Style.FontName = "Times New Roman"

        ' Moves TSysValueTable to its first record so the header can read its Company field.
        TSysValueTable.First()

        ' A table set as PageLayout.PageHeader is repeated at the top of every generated page.
        Pdoc.PageLayout.PageHeader = rdMain

        rdMain.Cols(0).SizingMode = CType(2, C1.C1Preview.TableSizingModeEnum)
        rdMain.Cols(1).SizingMode = CType(2, C1.C1Preview.TableSizingModeEnum)
        rdMain.Cols(2).SizingMode = CType(2, C1.C1Preview.TableSizingModeEnum)

        rdMain.Style.Spacing.Bottom = "2mm"

        rdMain.Cols(0).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Left
        rdMain.Cols(1).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Center
        rdMain.Cols(2).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Right

        rdMain.Cells(0, 0).SpanCols = 3
        rdMain.Cells(0, 0).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Center
        rdMain.Cells(0, 0).Text = GetStrData(TSysValueTable, "Company").ToString.Trim
        rdMain.Cells(0, 0).Style.FontSize = 12
        rdMain.Cells(0, 0).Style.FontBold = True
        rdMain.Cells(0, 0).Style.FontUnderline = True

        rdMain.Cells(1, 0).Text = "Date: " & Format(Now.Date, "MMM dd, yyyy")
        rdMain.Cells(1, 0).Style.FontSize = 10
        rdMain.Cells(1, 0).Style.FontBold = True

        rdMain.Cells(1, 1).Text = "SALES SUMMARY (TAX SUBMISSION)"
        rdMain.Cells(1, 1).Style.FontSize = 10
        rdMain.Cells(1, 1).Style.FontBold = True

        ' [PageNo] and [PageCount] are C1Preview text tags, filled in with the page values when
        ' the document is generated.
        rdMain.Cells(1, 2).Text = "Page: [PageNo] of  [PageCount]"
        rdMain.Cells(1, 2).Style.FontSize = 10
        rdMain.Cells(1, 2).Style.FontBold = True

        rdMain.Cells(2, 0).SpanCols = 3
        rdMain.Cells(2, 0).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Center
        rdMain.Cells(2, 0).Text = "From TRANSACTION Posted Date: " & Format(C1DFromDate.Value, "MMM dd, yyyy") & " TO: " & Format(C1DToDate.Value, "MMM dd, yyyy")
        rdMain.Cells(2, 0).Style.FontSize = 10
        rdMain.Cells(2, 0).Style.FontBold = True

        rdMain.Cells(3, 0).SpanCols = 3
        rdMain.Cells(3, 0).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Center
        rdMain.Cells(3, 0).Text = "Total Invoiced for the Period MINUS Bad Debts Marked"
        rdMain.Cells(3, 0).Style.FontSize = 10
        rdMain.Cells(3, 0).Style.FontBold = True

        iCnt = 0

        ' Marks row 0 as a table header, so the column titles are repeated on each page if the
        ' body table spans more than one page.
        rdBody.RowGroups(0, 1).PageHeader = True

        rdBody.Cells(0, 0).Text = "DESCRIPTION"
        rdBody.Cells(0, 1).Text = "AMOUNT"
        rdBody.Cells(0, 2).Text = "WRITE-OFF - BAD DEBT"
        rdBody.Cells(0, 3).Text = "TOTALS"

        rdBody.Rows(0).Style.Font = New Font("TIMES NEW ROMAN", 9, FontStyle.Bold)
        rdBody.Rows(0).Style.TextAlignVert = C1.C1Preview.AlignVertEnum.Center
        rdBody.Rows(0).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Center
        rdBody.Rows(0).Style.BackColor = Color.FromArgb(225, 225, 225)

        rdBody.Cols(0).Width = 3.6
        rdBody.Cols(1).Width = 1.3
        rdBody.Cols(2).Width = 1.3
        rdBody.Cols(3).Width = 1.3

        rdBody.Cols(0).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Right
        rdBody.Cols(1).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Right
        rdBody.Cols(2).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Right
        rdBody.Cols(3).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Right

        ' Data rows start at 1 because row 0 holds the column titles; iCnt always points to the
        ' next row to be written.
        iCnt = 1

        Dim iToDate, iFromDate As Date
        Dim I As Integer = 0
        Dim dNumbOfInv As Double = 0
        Dim dTemp As Double = 0

        For I = 1 To 13
            NetDue(I) = 0
            CreditMemo(I) = 0
        Next I

        ' Refresh repaints the label right away, because the loops below run on the UI thread and
        ' block normal painting.
        lblMsg.Visible = True
        lblMsg.Text = "Processing Sales Tax Submission List..."
        lblMsg.Refresh()

        iToDate = CDate(C1DToDate.Value)
        iFromDate = CDate(C1DFromDate.Value)

        ' The index is chosen before the filter is applied; the second pass switches to
        ' INVOICE_FROMBD after ResetFilter.
        TInvoiceTable.ActiveIndex = "INVOICE_CUSTDATE"

        If sCust.ToString.Trim.Length > 0 Then
            ' The lower bound uses RetDBDateFormat and the upper bound uses RetDBDateFormatTime,
            ' so any change to how one end of the range is formatted must be kept in step with the
            ' other. The customer clause is added only when a code was entered.
            TInvoiceTable.SetFilter("(INVDATE >= '" & SysFunc.RetDBDateFormat(iFromDate.Date) & "' AND INVDATE <= '" & SysFunc.RetDBDateFormatTime(iToDate.Date) & "') AND CUST_ID = " & SysFunc.PrepareStr(sCust.ToString), True)
        Else
            TInvoiceTable.SetFilter("INVDATE >= '" & SysFunc.RetDBDateFormat(iFromDate.Date) & "' AND INVDATE <= '" & SysFunc.RetDBDateFormatTime(iToDate.Date) & "'", True)
        End If

        TInvoiceTable.First()

        Do Until TInvoiceTable.EndOfTable

            ' Records that are not CLOSED, or that are void, are stepped over without being
            ' counted or totalled.
            If GetStrData(TInvoiceTable, "InvStat").ToString.Trim = "CLOSED" And GetBooleanData(TInvoiceTable, "Void") = False Then

                'Bring in only closed, not voided invoices for the specified period

                If GetDoubleData(TInvoiceTable, "Total") <> 0 Then
                    ' Invoices with a zero Total are left out of the count, but their field
                    ' amounts are still added below.
                    dNumbOfInv = dNumbOfInv + 1
                End If

                NetDue(6) = NetDue(6) + GetDoubleData(TInvoiceTable, "Interest")

                NetDue(1) = NetDue(1) + GetDoubleData(TInvoiceTable, "Parts")
                ' The sub-total slot takes the invoice's own SubTot field, while the write-off
                ' sub-total is built from parts, labour and supplies minus discount.
                NetDue(5) = NetDue(5) + GetDoubleData(TInvoiceTable, "SubTot")

                NetDue(2) = NetDue(2) + GetDoubleData(TInvoiceTable, "Labour")
                NetDue(3) = NetDue(3) + GetDoubleData(TInvoiceTable, "Supplies")

                'Add Discount Amount ( - amount)
                NetDue(4) = NetDue(4) + (GetDoubleData(TInvoiceTable, "Discount") * -1)

                NetDue(7) = NetDue(7) + GetDoubleData(TInvoiceTable, "Gst")
                NetDue(8) = NetDue(8) + GetDoubleData(TInvoiceTable, "Pst")
                NetDue(9) = NetDue(9) + GetDoubleData(TInvoiceTable, "OtherTax1")
                NetDue(10) = NetDue(10) + GetDoubleData(TInvoiceTable, "OtherTax2")

            End If

            TInvoiceTable.Next()

        Loop

        ' The filter is cleared before the index and filter change for the bad-debt pass.
        TInvoiceTable.ResetFilter()

        TInvoiceTable.ActiveIndex = "INVOICE_FROMBD"

        If sCust.ToString.Trim.Length > 0 Then
            ' Bad debts are chosen by write-off date (ASOFBD) within the same range, whatever
            ' their InvStat or INVDATE, so an invoice can fall into both passes.
            TInvoiceTable.SetFilter("BADDEBT = True AND (ASOFBD >= '" & SysFunc.RetDBDateFormat(iFromDate.Date) & "' AND ASOFBD <= '" & SysFunc.RetDBDateFormatTime(iToDate.Date) & "') AND CUST_ID = " & SysFunc.PrepareStr(sCust.ToString) & " AND VOID = False", True)
        Else
            TInvoiceTable.SetFilter("BADDEBT = True AND (ASOFBD >= '" & SysFunc.RetDBDateFormat(iFromDate.Date) & "' AND ASOFBD <= '" & SysFunc.RetDBDateFormatTime(iToDate.Date) & "') AND VOID = False", True)
        End If

        TInvoiceTable.ActiveIndex = "INVOICE_FROMBD"

        TInvoiceTable.First()

        Do Until TInvoiceTable.EndOfTable

            ' dTemp is the unpaid fraction of the invoice. For example, Total 200 and Amt_Paid 50
            ' give 1 + (-50 / 200) = 0.75, so Parts of 100 adds 75 to the write-off. Total is
            ' expected to be non-zero whenever Amt_Paid is.
            dTemp = 1

            'This is to take out the portion of the amount that was PAID by the customer and get the exact amount that is the
            'write off for tax purposes.

            If GetDoubleData(TInvoiceTable, "Amt_Paid") <> 0 Then
                dTemp = GetDoubleData(TInvoiceTable, "Amt_Paid") * -1
                dTemp = dTemp / GetDoubleData(TInvoiceTable, "Total")
                dTemp = 1 + dTemp
            End If

            If GetDoubleData(TInvoiceTable, "Parts") <> 0 Then
                CreditMemo(1) = CreditMemo(1) + (GetDoubleData(TInvoiceTable, "Parts") * (dTemp))
                ' Parts, labour and supplies, each scaled by dTemp, also go into slot 5; the
                ' discount is subtracted from slot 5 once, after the loop.
                CreditMemo(5) = CreditMemo(5) + (GetDoubleData(TInvoiceTable, "Parts") * (dTemp))
            End If

            If GetDoubleData(TInvoiceTable, "Labour") <> 0 Then
                CreditMemo(2) = CreditMemo(2) + (GetDoubleData(TInvoiceTable, "Labour") * (dTemp))
                CreditMemo(5) = CreditMemo(5) + (GetDoubleData(TInvoiceTable, "Labour") * (dTemp))
            End If

            If GetDoubleData(TInvoiceTable, "Supplies") <> 0 Then
                CreditMemo(3) = CreditMemo(3) + (GetDoubleData(TInvoiceTable, "Supplies") * (dTemp))
                CreditMemo(5) = CreditMemo(5) + (GetDoubleData(TInvoiceTable, "Supplies") * (dTemp))
            End If

            If GetDoubleData(TInvoiceTable, "Discount") <> 0 Then
                ' CreditMemo(4) keeps the discount as a positive amount, unlike NetDue(4), which
                ' stores it negated.
                CreditMemo(4) = CreditMemo(4) + (GetDoubleData(TInvoiceTable, "Discount") * (dTemp))
            End If

            If GetDoubleData(TInvoiceTable, "Interest") <> 0 Then
                CreditMemo(6) = CreditMemo(6) + (GetDoubleData(TInvoiceTable, "Interest") * (dTemp))
            End If

            If GetDoubleData(TInvoiceTable, "Gst") <> 0 Then
                CreditMemo(7) = CreditMemo(7) + (GetDoubleData(TInvoiceTable, "Gst") * (dTemp))
            End If

            If GetDoubleData(TInvoiceTable, "PST") <> 0 Then
                CreditMemo(8) = CreditMemo(8) + (GetDoubleData(TInvoiceTable, "Pst") * (dTemp))
            End If

            If GetDoubleData(TInvoiceTable, "OtherTax1") <> 0 Then
                CreditMemo(9) = CreditMemo(9) + (GetDoubleData(TInvoiceTable, "OtherTax1") * (dTemp))
            End If

            If GetDoubleData(TInvoiceTable, "OtherTax2") <> 0 Then
                CreditMemo(10) = CreditMemo(10) + (GetDoubleData(TInvoiceTable, "OtherTax2") * (dTemp))
            End If


            'Round all entries for presentation.
            For I = 1 To 11
                ' The running totals are rounded to cents after every bad-debt invoice, not once
                ' at the end. Slot 11 is still zero at this point.
                CreditMemo(I) = Math.Round(CreditMemo(I), 2)
            Next I

            TInvoiceTable.Next()

        Loop

        TInvoiceTable.ResetFilter()

        ' For example, write-offs of parts 100, labour 50, supplies 0 and discount 15 leave a
        ' write-off sub-total of 150 - 15 = 135.
        CreditMemo(5) = CreditMemo(5) - CreditMemo(4)

        ' The third pass reads cash records by TRANSDATE. Amount goes into the receipts slot,
        ' rounded after each record, and DepInc into dDeposits, which is not rounded.
        TCashTable.ActiveIndex = "CASH_TRANSDATE"

        If sCust.ToString.Trim.Length > 0 Then
            TCashTable.SetFilter("(TRANSDATE >= '" & SysFunc.RetDBDateFormat(iFromDate.Date) & "' AND TRANSDATE <= '" & SysFunc.RetDBDateFormatTime(iToDate.Date) & "') AND CUST_ID = " & SysFunc.PrepareStr(sCust.ToString), True)
        Else
            TCashTable.SetFilter("TRANSDATE >= '" & SysFunc.RetDBDateFormat(iFromDate.Date) & "' AND TRANSDATE <= '" & SysFunc.RetDBDateFormatTime(iToDate.Date) & "'", True)
        End If

        TCashTable.First()

        Do Until TCashTable.EndOfTable

            NetDue(12) = NetDue(12) + GetDoubleData(TCashTable, "Amount")
            NetDue(12) = Math.Round(NetDue(12), 2)
            dDeposits = dDeposits + GetDoubleData(TCashTable, "DepInc")

            TCashTable.Next()

        Loop

        TCashTable.ResetFilter()

        ' With a customer chosen, a grey bold row spanning two columns shows the company name and
        ' the code. If the customer is not found, the row shows a single space.
        If sCust.ToString.Trim.Length > 0 Then

            lblMsg.Text = "Processing Customer: " & sCust.ToString.Trim
            lblMsg.Refresh()

            rdBody.Cells(iCnt, 0).SpanCols = 2

            sCustName = " "

            If TCustomerTable.Find("CUST_ID:" & SysFunc.PrepareStr(sCust.ToString), "CUSTOMER_CUSTID", False, False) = True Then
                sCustName = GetStrData(TCustomerTable, "Company").ToString.Trim & "  " & sCust.ToString.Trim
            End If

            rdBody.Cells(iCnt, 0).Text = sCustName.ToString

            rdBody.Rows(iCnt).Style.Font = New Font("TIMES NEW ROMAN", 9, FontStyle.Bold)
            rdBody.Rows(iCnt).Style.BackColor = Color.FromArgb(225, 225, 225)
            iCnt = iCnt + 1


        End If

        ' Each row below shows the posted amount, the write-off in parentheses, and their
        ' difference in the TOTALS column.
        rdBody.Cells(iCnt, 0).Text = "Total Number of Invoices: "
        rdBody.Cells(iCnt, 1).Text = Format(dNumbOfInv, "###,###,##0")

        iCnt = iCnt + 1

        rdBody.Cells(iCnt, 0).Text = "Total Parts $$: "
        rdBody.Cells(iCnt, 1).Text = Format(NetDue(1), "$###,###,##0.00")
        rdBody.Cells(iCnt, 2).Text = Format(CreditMemo(1), "($###,###,##0.00)")
        rdBody.Cells(iCnt, 3).Text = Format((NetDue(1) - CreditMemo(1)), "$###,###,##0.00")
        rdBody.Rows(iCnt).Style.Font = New Font("TIMES NEW ROMAN", 9, FontStyle.Bold)

        iCnt = iCnt + 1

        ' RetIsItUS picks only the spelling of the label; the amounts do not change.
        rdBody.Cells(iCnt, 0).Text = "Total " & IIf(SysFunc.RetIsItUS = True, "Labor", "Labour") & " $$: "
        rdBody.Cells(iCnt, 1).Text = Format(NetDue(2), "$###,###,##0.00")
        rdBody.Cells(iCnt, 2).Text = Format(CreditMemo(2), "($###,###,##0.00)")
        rdBody.Cells(iCnt, 3).Text = Format((NetDue(2) - CreditMemo(2)), "$###,###,##0.00")
        rdBody.Rows(iCnt).Style.Font = New Font("TIMES NEW ROMAN", 9, FontStyle.Bold)

        iCnt = iCnt + 1

        rdBody.Cells(iCnt, 0).Text = "Total Shop Supplies $$: "
        rdBody.Cells(iCnt, 1).Text = Format(NetDue(3), "$###,###,##0.00")
        rdBody.Cells(iCnt, 2).Text = Format(CreditMemo(3), "($###,###,##0.00)")
        rdBody.Cells(iCnt, 3).Text = Format((NetDue(3) - CreditMemo(3)), "$###,###,##0.00")
        rdBody.Rows(iCnt).Style.Font = New Font("TIMES NEW ROMAN", 9, FontStyle.Bold)

        iCnt = iCnt + 1

        rdBody.Cells(iCnt, 0).Text = "Minus Total Discount $$: "
        rdBody.Cells(iCnt, 1).Text = Format(NetDue(4), "($###,###,##0.00)")
        rdBody.Cells(iCnt, 2).Text = Format(CreditMemo(4), "($###,###,##0.00)")
        rdBody.Cells(iCnt, 3).Text = Format((NetDue(4) - CreditMemo(4)), "$###,###,##0.00")
        rdBody.Rows(iCnt).Style.Font = New Font("TIMES NEW ROMAN", 9, FontStyle.Bold)

        ' Adding 2 leaves one empty row, and the next row is shaded as a separator.
        iCnt = iCnt + 2

        rdBody.Cells(iCnt, 0).Text = ""
        rdBody.Rows(iCnt).Style.BackColor = Color.FromArgb(225, 225, 225)

        iCnt = iCnt + 1

        rdBody.Cells(iCnt, 0).Text = "Sub-Total $$: "
        rdBody.Cells(iCnt, 1).Text = Format(NetDue(5), "$###,###,##0.00")
        rdBody.Cells(iCnt, 2).Text = Format(CreditMemo(5), "($###,###,##0.00)")
        rdBody.Cells(iCnt, 3).Text = Format((NetDue(5) - CreditMemo(5)), "$###,###,##0.00")
        rdBody.Rows(iCnt).Style.Font = New Font("TIMES NEW ROMAN", 9, FontStyle.Bold)

        iCnt = iCnt + 1

        rdBody.Cells(iCnt, 0).Text = "Total Overdue Interest Charged $$: "
        rdBody.Cells(iCnt, 1).Text = Format(NetDue(6), "$###,###,##0.00")
        rdBody.Cells(iCnt, 2).Text = Format(CreditMemo(6), "($###,###,##0.00)")
        rdBody.Cells(iCnt, 3).Text = Format((NetDue(6) - CreditMemo(6)), "$###,###,##0.00")
        rdBody.Rows(iCnt).Style.Font = New Font("TIMES NEW ROMAN", 9, FontStyle.Bold)

        iCnt = iCnt + 1

        ' The GST label comes from GetTaxText for the end date of the range; the PST and other-tax
        ' labels use the shared iPstText, iOtherTax1Text and iOtherTax2Text strings.
        rdBody.Cells(iCnt, 0).Text = SysFunc.GetTaxText("GST", iToDate.Date).ToString.Trim & " $$: "
        rdBody.Cells(iCnt, 1).Text = Format(NetDue(7), "$###,###,##0.00")
        rdBody.Cells(iCnt, 2).Text = Format(CreditMemo(7), "($###,###,##0.00)")
        rdBody.Cells(iCnt, 3).Text = Format((NetDue(7) - CreditMemo(7)), "$###,###,##0.00")
        rdBody.Rows(iCnt).Style.Font = New Font("TIMES NEW ROMAN", 9, FontStyle.Bold)

        iCnt = iCnt + 1

        rdBody.Cells(iCnt, 0).Text = iPstText.ToString.Trim & " $$: "
        rdBody.Cells(iCnt, 1).Text = Format(NetDue(8), "$###,###,##0.00")
        rdBody.Cells(iCnt, 2).Text = Format(CreditMemo(8), "($###,###,##0.00)")
        rdBody.Cells(iCnt, 3).Text = Format((NetDue(8) - CreditMemo(8)), "$###,###,##0.00")
        rdBody.Rows(iCnt).Style.Font = New Font("TIMES NEW ROMAN", 9, FontStyle.Bold)

        iCnt = iCnt + 1

        rdBody.Cells(iCnt, 0).Text = iOtherTax1Text.ToString.Trim & " $$: "
        rdBody.Cells(iCnt, 1).Text = Format(NetDue(9), "$###,###,##0.00")
        rdBody.Cells(iCnt, 2).Text = Format(CreditMemo(9), "($###,###,##0.00)")
        rdBody.Cells(iCnt, 3).Text = Format((NetDue(9) - CreditMemo(9)), "$###,###,##0.00")
        rdBody.Rows(iCnt).Style.Font = New Font("TIMES NEW ROMAN", 9, FontStyle.Bold)

        iCnt = iCnt + 1

        rdBody.Cells(iCnt, 0).Text = iOtherTax2Text.ToString.Trim & " $$: "
        rdBody.Cells(iCnt, 1).Text = Format(NetDue(10), "$###,###,##0.00")
        rdBody.Cells(iCnt, 2).Text = Format(CreditMemo(10), "($###,###,##0.00)")
        rdBody.Cells(iCnt, 3).Text = Format((NetDue(10) - CreditMemo(10)), "$###,###,##0.00")
        rdBody.Rows(iCnt).Style.Font = New Font("TIMES NEW ROMAN", 9, FontStyle.Bold)

        iCnt = iCnt + 2

        rdBody.Cells(iCnt, 0).Text = ""
        rdBody.Rows(iCnt).Style.BackColor = Color.FromArgb(225, 225, 225)
        iCnt = iCnt + 1

        ' The grand total is the sub-total plus interest and the four tax slots; the discount is
        ' not added again because slot 5 already accounts for it. For example, a write-off
        ' sub-total of 135 plus GST of 6.75 gives 141.75.
        NetDue(11) = NetDue(5) + NetDue(6) + NetDue(7) + NetDue(8) + NetDue(9) + NetDue(10)

        rdBody.Cells(iCnt, 0).Text = "Total $$: "
        rdBody.Cells(iCnt, 1).Text = Format(NetDue(11), "$###,###,##0.00")
        CreditMemo(11) = CreditMemo(5) + CreditMemo(6) + CreditMemo(7) + CreditMemo(8) + CreditMemo(9) + CreditMemo(10)
        rdBody.Cells(iCnt, 2).Text = Format(CreditMemo(11), "($###,###,##0.00)")
        rdBody.Cells(iCnt, 3).Text = Format((NetDue(11) - CreditMemo(11)), "$###,###,##0.00")
        rdBody.Rows(iCnt).Style.Font = New Font("TIMES NEW ROMAN", 9, FontStyle.Bold)

        iCnt = iCnt + 2

        rdBody.Cells(iCnt, 0).Text = ""
        rdBody.Rows(iCnt).Style.BackColor = Color.FromArgb(225, 225, 225)
        iCnt = iCnt + 1

        rdBody.Cells(iCnt, 0).Text = "Total Receipts for the period $$: "
        rdBody.Cells(iCnt, 1).Text = Format(NetDue(12), "$###,###,##0.00")
        rdBody.Rows(iCnt).Style.Font = New Font("TIMES NEW ROMAN", 9, FontStyle.Bold)

        ' The receipts row is followed by one empty row before the deposits row.
        iCnt = iCnt + 1
        iCnt = iCnt + 1

        rdBody.Cells(iCnt, 0).Text = "Total Deposits / Pre-Payments Used in the period $$: "
        rdBody.Cells(iCnt, 1).Text = Format(dDeposits, "$###,###,##0.00")
        rdBody.Rows(iCnt).Style.Font = New Font("TIMES NEW ROMAN", 9, FontStyle.Bold)

        iCnt = iCnt + 1

        rdBody.Cells(iCnt, 0).Text = " "

        iCnt = iCnt + 1
        iCnt = iCnt + 1

        rdBody.Cells(iCnt, 0).Text = " "
        iCnt = iCnt + 1

        ' The closing note spans all four columns and three rows.
        rdBody.Cells(iCnt, 0).SpanCols = 4
        rdBody.Cells(iCnt, 0).SpanRows = 3
        rdBody.Cells(iCnt, 0).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Center
        rdBody.Cells(iCnt, 0).Text = "Transactions totals are based on Postings date range. Totals of Invoices Posted regardless of Invoice Date (changes, additions, write offs). Totaled all transactions in Transaction Posted date range selected."
        rdBody.Rows(iCnt).Style.Font = New Font("TIMES NEW ROMAN", 9, FontStyle.Bold)

        ' These styles apply to the whole table even though they are set after the cells are
        ' filled, because layout happens later in Generate.
        rdBody.CellStyle.FontSize = 9
        rdBody.CellStyle.Padding.All = "1mm"

        rdBody.Style.Borders.All = New C1.C1Preview.LineDef("1pt", System.Drawing.Color.Black)
        rdBody.Style.GridLines.All = New C1.C1Preview.LineDef("1pt", System.Drawing.Color.Black)

        rdBody.Style.GridLines.Horz = New C1.C1Preview.LineDef("1pt", System.Drawing.Color.Black)
        rdBody.Style.GridLines.Vert = New C1.C1Preview.LineDef("1pt", System.Drawing.Color.Black)

        ' Only the body table is added to Body; rdMain reaches the document through
        ' PageLayout.PageHeader.
        Pdoc.Body.Children.Add(rdBody)

        rdBody = Nothing
        rdMain = Nothing

        iCnt = Nothing
        sCustName = Nothing
        sCust = Nothing
        NetDue = Nothing

        iToDate = System.DateTime.MinValue
        iFromDate = System.DateTime.MinValue

        I = Nothing
        dNumbOfInv = Nothing
        dDeposits = Nothing
        CreditMemo = Nothing

        ' The progress label is hidden once the document content is in place.
        lblMsg.Visible = False

        GC.Collect()

    End Sub

#End Region

End Class
