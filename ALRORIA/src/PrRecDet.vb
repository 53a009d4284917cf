' Builds an A/R receipts detail report for a date range and an optional customer code. The report
' can be previewed on screen, handed to the preview form for printing, or exported to PDF and
' passed to an e-mail form. Each of the three button handlers follows the same order: check the
' two date pickers, lock controls, call PrintRecSum to fill the shared Pdoc document, call
' Generate, hand Pdoc on, then Clear it so the next run starts with an empty body. PrintRecSum
' filters the shared cash table, lists each receipt with its linked invoices from the transaction
' and invoice tables, and ends with totals per payment type. The customer box is checked when
' focus leaves it, and that check also decides whether e-mail is allowed.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports System.Drawing.Printing

Imports C1.C1Preview
Imports C1.C1Preview.Export

Public Class PrRecDet


    ''' <summary>
    ''' Opens the customer lookup dialog, starting from the code already typed. The chosen code
    ''' comes back through SysVar.iStrData, which is reset to a single space first so it does not
    ''' carry a value from an earlier lookup.
    ''' </summary>
    Private Sub LookCustomer()
        SysVar.iStrData = " "
        Dim frm As New LookCust(txtCust_Code.Text.ToString, "CUSTID") 'PASS PARAMETER
        If frm.ShowDialog = DialogResult.OK Then
            ' Only an OK result replaces the text; cancelling leaves whatever the user had typed.
            txtCust_Code.Text = SysVar.iStrData.ToString
        End If
        frm.Dispose()

    End Sub
    ''' <summary>
    ''' Releases the print document whenever the form closes, through Exit or the window's close
    ''' box, then forces a collection so the report objects are reclaimed at once.
    ''' </summary>
    Private Sub PrRecDet_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        'FormClosing EVENT WILL DISPOSE THE DATAREPORT OBJECT AND MANAGED COMPONENTS
        Pdoc.Dispose() 'RELEASE REPORT FILE
        GC.Collect()
    End Sub

    ''' <summary>
    ''' Turns Enter into Tab so the user can move between fields with Enter. A form-level KeyDown
    ''' only sees keys when the form's KeyPreview is enabled.
    ''' </summary>
    Private Sub PrRecDet_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SendKeys.Send("{Tab}")
        End If
    End Sub
    ''' <summary>
    ''' Sets the tooltips and a default window of 30 days before today through today, so Preview can
    ''' be pressed straight away with a valid range.
    ''' </summary>
    Private Sub PrRecDet_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'FORM LOAD EVENT
        '******************************************************************************************************************
        'PUT CONTROL TOOL FUNCTIONS ON FORM CONTROLS...AND HELP FILE FUNCTION
        '******************************************************************************************************************
        ToolTip.SetToolTip(btnExit, "Close and Exit Print A/R Receipts Detail")
        ToolTip.SetToolTip(btnPrint, "Print A/R Receipts Detail directly to Printer")
        ToolTip.SetToolTip(btnEMail, "E-Mail Detail Receipts list - applies when single customer is selected")
        ToolTip.SetToolTip(btnPreview, "Preview A/R Receipts Detail")
        ToolTip.SetToolTip(C1DFromDate, "Print From A/R Receipt Date")
        ToolTip.SetToolTip(C1DToDate, "Print To A/R Receipt Date")
        ToolTip.SetToolTip(txtCust_Code, "Enter Customer Code - Press F5 or Double Click to Search / Browse Customer File")
        '*******************************************************************************************************************
        'ASSIGN DEFAULT DATES
        '********************************************************************************************************************
        txtCust_Code.Clear()
        ' E-mail starts disabled. Only txtCust_Code_Validating enables it, after the code is found
        ' in the customer file, because the mail goes to that customer's addresses.
        btnEMail.Enabled = False
        C1DFromDate.Value = VB.DateAdd(DateInterval.Day, -30, Now.Date)  'from 30 days earlier
        C1DToDate.Value = Now.Date
        Cursor.Current = Cursors.Default
    End Sub
    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Builds the report for the chosen customer and range and exports it as CUSTREC.PDF under the
    ''' user data path. It then reads the customer's three e-mail fields and passes them, with that
    ''' file name, to the EMail form.
    ''' </summary>
    Private Sub btnEMail_Click(sender As Object, e As EventArgs) Handles btnEMail.Click
        'send E-Mail to one customer
        Dim lMsg As Long
        ' Any answer other than Yes ends the handler with nothing changed.
        lMsg = MsgBox("E-Mail Detail Receipt to Customer Selected in PDF format?", MsgBoxStyle.YesNo, "E-Mail Customer Detail Receipts")
        If lMsg = vbYes Then
            'REPORT DATE RANGE VALIDATION
            Dim dFromDate As Date
            Dim dToDate As Date
            ' Both dates must be set and From must not be later than To. A failure shows a message
            ' and exits before any control has been disabled, so nothing needs restoring.
            If C1DToDate.ValueIsDbNull() = True Then
                MsgBox("Error in To Receipt Date!", MsgBoxStyle.OkOnly, "TO Receipt Date Validation")
                Exit Sub
            End If
            If C1DFromDate.ValueIsDbNull() = True Then
                MsgBox("Error in From Receipt Date!", MsgBoxStyle.OkOnly, "From Receipt Date Validation")
                Exit Sub
            End If
            dFromDate = CDate(C1DFromDate.Value)
            dToDate = CDate(C1DToDate.Value)
            ' Only the date parts are compared, so times are ignored; From and To on the same day
            ' passes and gives a one-day report.
            If dFromDate.Date > dToDate.Date Then
                dFromDate = System.DateTime.MinValue
                dToDate = System.DateTime.MinValue
                MsgBox("Error in Receipt Date Range!", MsgBoxStyle.OkOnly, "Receipt Date Range Validation")
                Exit Sub
            End If
            ' Every input is locked while the report is built, so the code and dates cannot change
            ' between PrintRecSum reading them and the lookup below reading txtCust_Code again.
            Cursor.Current = Cursors.WaitCursor
            btnPreview.Enabled = False
            btnEMail.Enabled = False
            btnExit.Enabled = False
            btnPrint.Enabled = False
            C1DFromDate.Enabled = False
            C1DToDate.Enabled = False
            txtCust_Code.Enabled = False
            Cursor.Current = Cursors.WaitCursor
            Dim frmStat As New frmStatus
            frmStat.Show("Creating PDF File.... Please wait.....")
            ' PrintRecSum only adds tables to Pdoc. Generate must lay out the pages before Export
            ' can write them, and Clear afterwards empties the body so the next run does not
            ' append to this report.
            PrintRecSum()
            Pdoc.Generate()
            Cursor.Current = Cursors.WaitCursor
            ' The file name is fixed here and given again to the EMail form below, so both must be
            ' changed together.
            Pdoc.Export(SysFunc.ReturnUserDataPath.ToString & "CUSTREC.PDF", True)
            Pdoc.Clear()
            Cursor.Current = Cursors.WaitCursor
            frmStat.Dispose()
            Dim iCustId As String = ""
            Dim sEMail As String = ""
            Dim sEMail2 As String = ""
            Dim sEMail3 As String = ""
            'LOOK UP CUSTOMER FILE FOR E-MAIL ADDRESSES
            iCustId = txtCust_Code.Text.ToString.Trim
            ' The code is padded to 20 characters, as in txtCust_Code_Validating, so the indexed
            ' Find uses the same key form. If no record is found, the three addresses stay empty
            ' and the EMail form still opens.
            iCustId = SysFunc.FillInSpace(iCustId.ToString, 20)
            If SysVar.TCustomerTable.Find("CUST_ID:" & SysFunc.PrepareStr(iCustId.ToString), "CUSTOMER_CUSTID", False, False) = True Then
                ' Addresses are trimmed and lower-cased before being handed on.
                sEMail = DBFOpen.GetStrData(SysVar.TCustomerTable, "EMail").ToString.Trim.ToLower
                sEMail2 = DBFOpen.GetStrData(SysVar.TCustomerTable, "EMail2").ToString.Trim.ToLower
                sEMail3 = DBFOpen.GetStrData(SysVar.TCustomerTable, "EMail3").ToString.Trim.ToLower
            End If
            'MSG BODY & SUBJECT
            Dim msg As String = "Payment Detail Attached in PDF format" 'MSG TEXT
            Dim sSubj As String = "Re: Payment Detail"
            'SEND E-MAIL
            'THE FORM WILL TAKE CARE OF CREATING THE EMAIL AND ATTACH THE APPROPRIATE FILE
            Dim m As New EMail(sEMail.ToString, sEMail2.ToString, sEMail3.ToString, msg, "CUSTREC.PDF", sSubj.ToString)
            ' ShowDialog blocks until the e-mail form closes, so the controls below are re-enabled
            ' only after the user is done with it.
            m.ShowDialog()  ' FORM WILL CREATE EMAIL AND ADDRESS E-MAIL TO CUSTOMER 
            m.Dispose()     'FREE UP VARIABLE 
            Me.Refresh()
            iCustId = Nothing
            sEMail = Nothing
            msg = Nothing
            sEMail2 = Nothing
            sEMail3 = Nothing
            sSubj = Nothing
            Cursor.Current = Cursors.Default
            btnExit.Enabled = True
            btnPrint.Enabled = True
            btnPreview.Enabled = True
            C1DFromDate.Enabled = True
            C1DToDate.Enabled = True
            txtCust_Code.Enabled = True
            ' E-mail stays disabled after a send and is enabled again only when the customer box
            ' is validated once more.
            btnEMail.Enabled = False
            dFromDate = System.DateTime.MinValue
            dToDate = System.DateTime.MinValue
            GC.Collect()
            Cursor.Current = Cursors.Default
        End If
    End Sub

    ''' <summary>
    ''' Runs the same date checks, then builds the report and shows it modally in PreviewNew with
    ''' False as its last argument; Print passes True there.
    ''' </summary>
    Private Sub btnPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPreview.Click
        'Preview Button Click Event
        '***********************************************************************************************************************************
        'REPORT DATE RANGE VALIDATION
        Dim dFromDate As Date
        Dim dToDate As Date
        If C1DToDate.ValueIsDbNull() = True Then
            MsgBox("Error in To Receipt Date!", MsgBoxStyle.OkOnly, "TO Receipt Date Validation")
            Exit Sub
        End If

        If C1DFromDate.ValueIsDbNull() = True Then
            MsgBox("Error in From Receipt Date!", MsgBoxStyle.OkOnly, "From Receipt Date Validation")
            Exit Sub
        End If

        dFromDate = CDate(C1DFromDate.Value)
        dToDate = CDate(C1DToDate.Value)
        If dFromDate.Date > dToDate.Date Then
            dFromDate = System.DateTime.MinValue
            dToDate = System.DateTime.MinValue
            MsgBox("Error in Receipt Date Range!", MsgBoxStyle.OkOnly, "Receipt Date Range Validation")
            Exit Sub
        End If
        Cursor.Current = Cursors.WaitCursor
        btnPreview.Enabled = False
        btnExit.Enabled = False
        btnPrint.Enabled = False
        ' Generate must follow PrintRecSum so the preview receives laid-out pages. Clear runs only
        ' after the modal dialog closes, so repeated previews do not stack tables in the body.
        PrintRecSum()
        Pdoc.Generate()
        Dim frm As New PreviewNew(Pdoc, "Print A/R Receipts Detail List", False) 'REPORT NAME AND PASS C1PRINTDOCUMENT
        frm.ShowDialog(Me)
        frm.Dispose()
        Pdoc.Clear()
        GC.Collect()
        btnPreview.Enabled = True
        btnExit.Enabled = True
        btnPrint.Enabled = True
        dFromDate = System.DateTime.MinValue
        dToDate = System.DateTime.MinValue
        Cursor.Current = Cursors.Default

    End Sub
    ''' <summary>
    ''' Builds the same report and passes it to PreviewNew with True as the last argument, opened
    ''' with Show rather than ShowDialog.
    ''' </summary>
    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        'Print Button Click Event
        '***********************************************************************************************************************************
        'REPORT DATE RANGE VALIDATION
        Dim dFromDate As Date
        Dim dToDate As Date
        If C1DToDate.ValueIsDbNull() = True Then
            MsgBox("Error in To Receipt Date!", MsgBoxStyle.OkOnly, "TO Receipt Date Validation")
            Exit Sub
        End If
        If C1DFromDate.ValueIsDbNull() = True Then
            MsgBox("Error in From Receipt Date!", MsgBoxStyle.OkOnly, "From Receipt Date Validation")
            Exit Sub
        End If
        dFromDate = CDate(C1DFromDate.Value)
        dToDate = CDate(C1DToDate.Value)
        If dFromDate.Date > dToDate.Date Then
            MsgBox("Error in Receipt Date Range!", MsgBoxStyle.OkOnly, "Receipt Date Range Validation")
            Exit Sub
        End If

        'UPDATE PRINT PREVIEW FORM WITH RELAVENT TEXT AS PER REPORT
        Cursor.Current = Cursors.WaitCursor
        ' Only the three buttons are locked here; unlike E-mail, the dates and the customer box
        ' stay editable.
        btnPreview.Enabled = False
        btnExit.Enabled = False
        btnPrint.Enabled = False
        Cursor.Current = Cursors.WaitCursor
        PrintRecSum()
        Pdoc.Generate()
        '*****************************************************************************************************************************************
        Dim frm As New PreviewNew(Pdoc, "Print A/R Receipts Detail List", True) 'REPORT NAME AND PASS C1PRINTDOCUMENT
        frm.Show(Me)
        frm.Dispose()
        Pdoc.Clear()
        GC.Collect()
        Me.Focus()
        Cursor.Current = Cursors.Default
        btnPreview.Enabled = True
        btnExit.Enabled = True
        btnPrint.Enabled = True
        dFromDate = System.DateTime.MinValue
        dToDate = System.DateTime.MinValue
    End Sub
    Private Sub txtCust_Code_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCust_Code.DoubleClick
        LookCustomer()

    End Sub
    Private Sub txtCust_Code_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCust_Code.KeyDown
        If e.KeyCode = Keys.F5 Then
            ' Marking the key handled keeps F5 from going on to the text box once the lookup has
            ' run.
            e.Handled = True
            LookCustomer()
        End If
    End Sub

    ''' <summary>
    ''' Runs when focus leaves the customer box. An empty code is allowed and means all customers. A
    ''' non-empty code is upper-cased, padded to 20 and looked up in CUSTOMER_CUSTID. If found, the
    ''' company name is shown and e-mail is enabled; if not, the box is cleared and the event
    ''' cancelled.
    ''' </summary>
    Private Sub txtCust_Code_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtCust_Code.Validating
        'CHECK FOR EMPTY STRING
        Dim iCustId As String
        iCustId = txtCust_Code.Text.ToString.ToUpper.Trim
        ' E-mail and the name label are reset before the lookup, so an empty or unknown code never
        ' keeps the previous customer's state.
        btnEMail.Enabled = False
        lblCustName.ResetText()
        If iCustId.ToString.Length > 0 Then
            'IF NOT EMPTY
            If iCustId.ToString.Length < 20 Then
                'CHECK LENGTH OF CODE
                iCustId = SysFunc.FillInSpace(iCustId.ToString, 20)
            End If
            'SEARCH DBF FILE
            If SysVar.TCustomerTable.Find("CUST_ID:" & SysFunc.PrepareStr(iCustId.ToString), "CUSTOMER_CUSTID", False, False) = True Then
                'IF FOUND THEN
                lblCustName.Text = DBFOpen.GetStrData(SysVar.TCustomerTable, "Company").ToString.Trim()
                btnEMail.Enabled = True
            Else
                'IF NOT FOUND THEN
                MsgBox("Customer Code NOT on File.", MsgBoxStyle.Critical, "Customer Code Validation")
                txtCust_Code.Clear()
                ' Cancel keeps focus in the box. Because the text has just been cleared, leaving
                ' it again while still empty passes as the all-customers case.
                e.Cancel = True
            End If
        End If
        iCustId = Nothing
    End Sub

    '*****************************************************************************************************************************************************
    '*********************************************************PRINT A/R RECEIPTS LIST*********************************************************************
    '******************************************************************************************************************************************************
    Private Sub PrintRecSum()
        'PRINT RECEIPTS LIST
        '****************************************************************************************
        Dim iRow As Integer = 0
        ' Fills Pdoc with two tables. The first is a page header table. The second is a body table
        ' holding each filtered receipt row, an optional notes row, the invoice rows linked by
        ' transaction number, a receipt total, and a per-payment-type breakdown with its own grand
        ' total. It reads txtCust_Code and both pickers directly, so callers must check the dates
        ' first.
        Dim iPayTyp As Long         'NUMBER OF PAYMENT TYPES
        Dim iAInd As Integer        'ARRAY INDEX
        Dim iCustId As String = ""
        Dim sCustName As String = ""
        Dim lTraNo As Long = 0
        Dim dTotalAmt As Double = 0.0
        Dim iCustId2 As String = ""
        iCustId2 = txtCust_Code.Text.ToString.Trim
        ' An empty box leaves iCustId2 empty, which later chooses the filter with no customer
        ' condition.
        If iCustId2.ToString.Length > 0 Then
            'PAD WITH TRAILING SPACES IF LESS THAN 20
            If iCustId2.ToString.Length < 20 Then
                iCustId2 = SysFunc.FillInSpace(iCustId2.ToString, 20)
            End If
        End If
        ''''''''''''''''''BUILD PAY TYPE ARRAY''''''''''''''''''''''''''''''''''''''
        SysVar.TPayTypeTable.ActiveIndex = "PAYTYPE_PAYTYPE"      'BUILD PAYMENT TYPE TABLE
        ' VB sizes these arrays 0 to iPayTyp and only slots 1 to iPayTyp are used. With an empty
        ' pay type table iPayTyp is forced to 1, so there is still one slot; it prints as a blank
        ' type with a zero total unless a receipt's pay type is itself blank.
        iPayTyp = SysVar.TPayTypeTable.RowCount
        If iPayTyp = 0 Then
            iPayTyp = 1
        End If
        Dim sPayTypArray(iPayTyp) As String
        sPayTypArray(1) = ""
        Dim dPayTypTotArray(iPayTyp) As Double
        lTraNo = 1                  'LOOP AND POPULATE ARRAY
        SysVar.TPayTypeTable.First()
        ' Names are stored in PAYTYPE_PAYTYPE index order, so the breakdown lists types in that
        ' order; for example, three records fill slots 1, 2 and 3.
        Do While Not SysVar.TPayTypeTable.EndOfTable
            sPayTypArray(lTraNo) = DBFOpen.GetStrData(SysVar.TPayTypeTable, "PayType").ToString.TrimEnd()
            lTraNo = lTraNo + 1
            SysVar.TPayTypeTable.Next()
        Loop
        ''''''''''''''''''''''''''''''END OF BUILD PAY TYPE ARRAY'''''''''''''''''''''''''''''''''''''''
        For lTraNo = 1 To iPayTyp
            dPayTypTotArray(lTraNo) = 0.0
        Next
        ' oTbl becomes the page header repeated on every page, and oTbl1 holds all body rows.
        Dim oTbl As New RenderTable(Pdoc)   'DEFINE REPORT HEADER TABLE AND LINES TABLE
        Dim oTbl1 As New RenderTable(Pdoc)
        Pdoc.PageLayout.PageSettings.Landscape = True 'SET PAPER TO LANDSCAPE
        Pdoc.PageLayout.PageSettings.BottomMargin = ".3in"
        Pdoc.PageLayout.PageSettings.TopMargin = ".3in"
        Pdoc.PageLayout.PageSettings.RightMargin = ".3in"
        Pdoc.PageLayout.PageSettings.LeftMargin = ".3in"
        Pdoc.Style.FontName = "Times New Roman"

        ' The first system value record supplies the Company name for the heading.
        SysVar.TSysValueTable.First()   'MOVE LOOK UP RECORD TO TOP
        '************************************************************************************************************************************************
        'SET UP PAGE HEADER
        '*****************************************************************************************************************************************************
        Pdoc.PageLayout.PageHeader = oTbl

        oTbl.Cols(0).SizingMode = TableSizingModeEnum.RelativeColumnWidth   'LINE UP PAGE HEADER COLUMNS
        oTbl.Cols(1).SizingMode = TableSizingModeEnum.RelativeColumnWidth
        oTbl.Cols(2).SizingMode = TableSizingModeEnum.RelativeColumnWidth
        oTbl.Style.Spacing.Bottom = "2mm"
        oTbl.Cols(0).Style.TextAlignHorz = AlignHorzEnum.Left          'LINE UP HEADER TEXT
        oTbl.Cols(1).Style.TextAlignHorz = AlignHorzEnum.Center
        oTbl.Cols(2).Style.TextAlignHorz = AlignHorzEnum.Right
        oTbl.Cells(0, 0).SpanCols = 3
        oTbl.Cells(0, 0).Style.TextAlignHorz = AlignHorzEnum.Center
        oTbl.Cells(0, 0).Text = DBFOpen.GetStrData(SysVar.TSysValueTable, "Company").ToString.Trim()   'PUT COMPANY NAME ACROSS TOP
        oTbl.Cells(0, 0).Style.FontSize = 12
        oTbl.Cells(0, 0).Style.FontBold = True
        oTbl.Cells(0, 0).Style.FontUnderline = True
        oTbl.Cells(1, 0).Text = "Date: " & Format(Now.Date, "MMM dd, yyyy")
        oTbl.Cells(1, 0).Style.FontSize = 10
        oTbl.Cells(1, 0).Style.FontBold = True
        oTbl.Cells(1, 1).Text = "A/R Receipts"                      'REPORT NAME
        oTbl.Cells(1, 1).Style.FontSize = 10
        oTbl.Cells(1, 1).Style.FontBold = True
        ' [PageNo] and [PageCount] are C1 tags replaced with page numbers when the document is
        ' generated.
        oTbl.Cells(1, 2).Text = "Page: [PageNo] of  [PageCount]"    'PAGE NO
        oTbl.Cells(1, 2).Style.FontSize = 10
        oTbl.Cells(1, 2).Style.FontBold = True
        oTbl.Cells(2, 0).SpanCols = 3
        oTbl.Cells(2, 0).Style.TextAlignHorz = AlignHorzEnum.Center
        oTbl.Cells(2, 0).Text = "From Receipt Date: " & Format(C1DFromDate.Value, "MMM dd, yyyy") & " TO: " & Format(C1DToDate.Value, "MMM dd, yyyy")
        oTbl.Cells(2, 0).Style.FontSize = 10
        oTbl.Cells(2, 0).Style.FontBold = True

        iRow = 0

        '*************************
        'REPORT TABLE 1 - Receipts
        '*************************
        oTbl1.RowGroups(0, 1).PageHeader = True 'MAKE COLUMN HEADER Page Header
        ' Row 0 holds the column captions. The row group set above marks it as a header, so it
        ' repeats at the top of each body page.
        oTbl1.Cells(0, 0).Text = "Customer Code"    'COLUMN NAMES
        oTbl1.Cells(0, 1).Text = "Customer Name"
        oTbl1.Cells(0, 2).Text = "Rec. Date"
        oTbl1.Cells(0, 3).Text = "Payment Type"
        oTbl1.Cells(0, 4).Text = "Cheq. Date / Invoice Date"
        oTbl1.Cells(0, 5).Text = "Cheque # / Invoice #"
        oTbl1.Cells(0, 6).Text = "Amount"
        oTbl1.Rows(0).Style.Font = New Font("TIMES NEW ROMAN", 9, FontStyle.Bold)   'HEADER ROW WITH REPORT COLUMN NAMES
        oTbl1.Rows(0).Style.TextAlignVert = AlignVertEnum.Center
        oTbl1.Rows(0).Style.TextAlignHorz = AlignHorzEnum.Center
        oTbl1.Rows(0).Style.BackColor = System.Drawing.Color.FromArgb(225, 225, 225)
        oTbl1.Cols(0).Width = 1.5       'SET COLUMN WIDTH
        oTbl1.Cols(1).Width = 3.1
        oTbl1.Cols(2).Width = 0.9
        oTbl1.Cols(3).Width = 1.6
        oTbl1.Cols(4).Width = 0.9
        oTbl1.Cols(5).Width = 1.5      'To fit at right page margin
        oTbl1.Cols(6).Width = 1.1
        oTbl1.Cols(6).Style.TextAlignHorz = AlignHorzEnum.Right
        ' Data starts at row 1 because row 0 is the caption row.
        iRow = 1
        iAInd = 0           'ARRAY INDEX
        lTraNo = 0
        sCustName = ""
        dTotalAmt = 0.0
        '***********************************************************************************************************************************************
        'READ THROUGH THE A/R TRANSACTIONS AND ACCOUNT FOR ALL TRANSACTIONS IN REPORT DATE RANGE AND FOR THE GIVEN CUSTOMER
        '***********************************************************************************************************************************************

        'GET DATE RANGE AND SATISFY DATE RANGE VALIDATION FOR GIVEN DATES AND
        'OPTIONAL CUSTOMER CODE
        Dim dFromDate As Date
        Dim dToDate As Date
        lblMsg.Visible = True
        lblMsg.Text = "Processing A/R Receipts List..."
        lblMsg.Refresh()
        dToDate = CDate(C1DToDate.Value)
        dFromDate = CDate(C1DFromDate.Value)

        'SET DATE RANGE
        SysVar.TCashTable.ActiveIndex = "CASH_TRANSDATE"
        ' With a customer code the filter adds a CUST_ID condition; without one, every customer's
        ' receipts in the range are listed. The lower bound is built by RetDBDateFormat and the
        ' upper bound by RetDBDateFormatTime.
        If iCustId2.ToString.TrimEnd.Length > 0 Then
            SysVar.TCashTable.SetFilter("(TRANSDATE >= '" & SysFunc.RetDBDateFormat(dFromDate.Date) & "' AND TRANSDATE <= '" & SysFunc.RetDBDateFormatTime(dToDate.Date) & "') AND CUST_ID = " & SysFunc.PrepareStr(iCustId2.ToString), True)
        Else
            SysVar.TCashTable.SetFilter("TRANSDATE >= '" & SysFunc.RetDBDateFormat(dFromDate.Date) & "' AND TRANSDATE <= '" & SysFunc.RetDBDateFormatTime(dToDate.Date) & "'", True)
        End If
        ' The filter is applied while CASH_TRANSDATE is active, then the index is switched to
        ' CASH_CUSTID, so the filtered receipts are read in customer code order rather than date
        ' order.
        SysVar.TCashTable.ActiveIndex = "CASH_CUSTID"  'SET INDEX TO CUSTOMER CODE
        SysVar.TCashTable.First()
        Do While Not SysVar.TCashTable.EndOfTable
            iCustId = DBFOpen.GetStrData(SysVar.TCashTable, "Cust_Id").ToString()
            lTraNo = DBFOpen.GetInt64Data(SysVar.TCashTable, "TransNo")
            'GET CUSTOMER NAME
            If iCustId.ToString().Trim.Length > 0 Then
                sCustName = SysFunc.GetCustomerName(iCustId.ToString())
            Else
                sCustName = DBFOpen.GetStrData(SysVar.TCashTable, "CustName").ToString().Trim()
            End If
            'SHOW PROCESSING PROGRESS
            lblMsg.Text = "Processing A/R Receipts List for: " & sCustName.ToString
            lblMsg.Refresh()

            'LOAD RECEIPT HEADER
            '''''''''''''''''''''''''''''''''''''''''''''''''''''''''
            oTbl1.Cells(iRow, 0).Text = DBFOpen.GetStrData(SysVar.TCashTable, "Cust_Id").ToString().Trim()  '1 - CUST CODE
            oTbl1.Cells(iRow, 1).Text = sCustName.ToString().Trim()                                         '2 - CUST NAME
            ' A null date prints as a single space rather than being formatted.
            If SysVar.TCashTable.Get("TransDate").IsNull Then
                oTbl1.Cells(iRow, 2).Text = " "
            Else
                oTbl1.Cells(iRow, 2).Text = Format(SysVar.TCashTable.Get("TransDate").Value, "MMM dd, yyyy")  '3 - RECEIPT DATE
            End If
            oTbl1.Cells(iRow, 3).Text = DBFOpen.GetStrData(SysVar.TCashTable, "PayType").ToString().Trim()
            If SysVar.TCashTable.Get("CheqDate").IsNull Then
                oTbl1.Cells(iRow, 4).Text = " "
            Else
                oTbl1.Cells(iRow, 4).Text = Format(SysVar.TCashTable.Get("CheqDate").Value, "MMM dd, yyyy")  '4 - CHEQUE DATE
            End If
            oTbl1.Cells(iRow, 5).Text = DBFOpen.GetStrData(SysVar.TCashTable, "CheqNo").ToString().Trim()           '5 - CHEQUE NO.
            oTbl1.Cells(iRow, 6).Text = Format(DBFOpen.GetDoubleData(SysVar.TCashTable, "Amount"), "$###,###,##0.00")  '6 - AMOUNT
            ' A non-empty Notes field adds an extra row under the receipt. It spans columns 2 to
            ' 6, and the invoice rows follow it.
            If DBFOpen.GetStrData(SysVar.TCashTable, "Notes").ToString().Trim.Length > 0 Then
                iRow = iRow + 1
                oTbl1.Cells(iRow, 2).SpanCols = 5
                oTbl1.Cells(iRow, 2).Text = DBFOpen.GetStrData(SysVar.TCashTable, "Notes").ToString().Trim  'ADDITIONAL NOTES
                oTbl1.Rows(iRow).Style.Font = New Font("TIMES NEW ROMAN", 9, FontStyle.Regular)
            End If
            ' The running total is rounded to cents after each receipt, so drift is removed; for
            ' example, 0.1 plus 0.2 gives 0.30000000000000004, which rounds to 0.3.
            dTotalAmt = dTotalAmt + DBFOpen.GetDoubleData(SysVar.TCashTable, "Amount")  'TOTAL AMOUNT
            dTotalAmt = Math.Round(dTotalAmt, 2)

            'CALCULATE TOTALS BY PAYMENT TYPE
            For iAInd = 1 To iPayTyp
                If sPayTypArray(iAInd).ToString().Trim = DBFOpen.GetStrData(SysVar.TCashTable, "PayType").ToString().Trim Then  'CHECK PAY TYPE
                    dPayTypTotArray(iAInd) = dPayTypTotArray(iAInd) + DBFOpen.GetDoubleData(SysVar.TCashTable, "Amount")    '7 - AMT BY PAY TYPE
                    dPayTypTotArray(iAInd) = Math.Round(dPayTypTotArray(iAInd), 2)  '8
                    Exit For
                End If
            Next
            ' iRow moves past the receipt row, or its notes row, to where the invoice rows begin.
            iRow = iRow + 1
            '''''''''''''''''''''''''''''''''''''''''''''''''''''''''
            'LOAD INVOICES FOR EACH AMOUNT RECIEVED
            SysVar.TTransTable.ActiveIndex = "TRANS_TRANSNO"
            ' Find places the transaction table on the first record with this TransNo, and the
            ' loop walks forward while the number still matches. Each record adds one row with the
            ' invoice date, invoice number and Total. If the invoice is not found, the date cell
            ' is left unset.
            If SysVar.TTransTable.Find("TRANSNO:" & lTraNo, "TRANS_TRANSNO", False, False) = True Then
                Do While DBFOpen.GetInt64Data(SysVar.TTransTable, "TransNo") = lTraNo And Not SysVar.TTransTable.EndOfTable
                    If SysVar.TInvoiceTable.Find("INVOICE:" & DBFOpen.GetInt64Data(SysVar.TTransTable, "Invoice"), "INVOICE_INVOICE", False, False) = True Then
                        If SysVar.TInvoiceTable.Get("InvDate").IsNull Then
                            oTbl1.Cells(iRow, 4).Text = " "
                        Else
                            oTbl1.Cells(iRow, 4).Text = Format(SysVar.TInvoiceTable.Get("InvDate").Value, "MMM dd, yyyy")  '4 - INVOICE DATE
                        End If
                    End If
                    ' The Int64 invoice number is assigned straight to Text; Option Strict Off
                    ' lets VB convert it to a string.
                    oTbl1.Cells(iRow, 5).Text = DBFOpen.GetInt64Data(SysVar.TTransTable, "Invoice")             '5 - INVOICE NO.
                    oTbl1.Cells(iRow, 6).Text = Format(DBFOpen.GetDoubleData(SysVar.TTransTable, "Total"), "$###,###,##0.00")  '6 - AMOUNT
                    oTbl1.Rows(iRow).Style.Font = New Font("TIMES NEW ROMAN", 9, FontStyle.Regular)
                    iRow = iRow + 1
                    SysVar.TTransTable.Next()
                Loop
            End If
            SysVar.TCashTable.Next()
        Loop
        'ROW TOTAL A/R RECEIPTS
        oTbl1.Cells(iRow, 0).SpanCols = 7
        iRow = iRow + 1
        oTbl1.Cells(iRow, 0).Text = " TOTAL RECEIPT:"
        oTbl1.Cells(iRow, 6).Text = Format(dTotalAmt, "$###,###,##0.00")
        ' Two shaded empty rows follow the total as a divider before the breakdown.
        iRow = iRow + 1
        oTbl1.Rows(iRow).Style.BackColor = System.Drawing.Color.FromArgb(225, 225, 225)
        iRow = iRow + 1
        oTbl1.Rows(iRow).Style.BackColor = System.Drawing.Color.FromArgb(225, 225, 225)

        'SHOW PAYMENT TYPE TOTALS
        iRow = iRow + 1
        oTbl1.Cells(iRow, 0).SpanCols = 7
        oTbl1.Cells(iRow, 0).Text = "PAYMENT BREAKDOWN"  'CAPTION
        oTbl1.Rows(iRow).Style.Font = New Font("TIMES NEW ROMAN", 9, FontStyle.Bold)
        iRow = iRow + 1
        ' dTotalAmt is reset and rebuilt from the per-type totals, so the second TOTAL RECEIPT
        ' covers only receipts whose pay type matched a table entry.
        dTotalAmt = 0.0
        For iAInd = 1 To iPayTyp
            ' Each breakdown row merges columns 0 to 2 and 4 to 5, puts the type in column 3 and
            ' its total in column 6.
            oTbl1.Cells(iRow, 0).SpanCols = 3
            oTbl1.Cells(iRow, 3).Text = sPayTypArray(iAInd).ToString.Trim    'PAYMENT TYPE
            oTbl1.Cells(iRow, 4).SpanCols = 2
            oTbl1.Cells(iRow, 6).Text = Format(dPayTypTotArray(iAInd), "$###,###,##0.00") 'PAYMENT TYPE TOTAL
            oTbl1.Rows(iRow).Style.Font = New Font("TIMES NEW ROMAN", 9, FontStyle.Bold)
            iRow = iRow + 1
            dTotalAmt = dTotalAmt + dPayTypTotArray(iAInd)
            dTotalAmt = Math.Round(dTotalAmt, 2)
        Next
        oTbl1.Cells(iRow, 0).SpanCols = 7
        iRow = iRow + 1
        oTbl1.Cells(iRow, 3).Text = " TOTAL RECEIPT:"   'PAY TYPE GRAND TOTAL
        oTbl1.Cells(iRow, 6).Text = Format(dTotalAmt, "$###,###,##0.00")
        oTbl1.Rows(iRow).Style.Font = New Font("TIMES NEW ROMAN", 9, FontStyle.Bold)
        iRow = iRow + 1
        ' Font size, padding, borders and grid lines are set on the whole table, so they also
        ' cover the rows filled above.
        oTbl1.CellStyle.FontSize = 9        'GENERAL CELL STYLE
        oTbl1.CellStyle.Padding.All = "1mm"
        oTbl1.Style.Borders.All = New LineDef("1pt", Color.Black)
        oTbl1.Style.GridLines.All = New LineDef("1pt", Color.Black)
        oTbl1.Style.GridLines.Horz = New LineDef("1pt", Color.Black)
        oTbl1.Style.GridLines.Vert = New LineDef("1pt", Color.Black)
        ' Only adds the body table; the caller must call Generate before showing or exporting, and
        ' Clear afterwards.
        Pdoc.Body.Children.Add(oTbl1)   'INSERT INTO BODY
        'DISPOSE AND INITIALIZE VARIABLES
        oTbl1 = Nothing
        oTbl = Nothing
        iRow = 0
        iPayTyp = 0
        iCustId2 = Nothing
        iCustId = Nothing
        lTraNo = 0
        dTotalAmt = 0.0
        sPayTypArray = Nothing
        dPayTypTotArray = Nothing
        dToDate = System.DateTime.MinValue
        dFromDate = System.DateTime.MinValue
        iAInd = 0
        lTraNo = 0
        sCustName = Nothing
        lblMsg.Visible = False
        ' The filter is removed and the cash table moved to its first record, so later code using
        ' this shared table sees it unfiltered. The active index is left as CASH_CUSTID.
        SysVar.TCashTable.ResetFilter()
        SysVar.TCashTable.First()
        GC.Collect()
    End Sub
End Class
