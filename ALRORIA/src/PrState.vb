' Builds customer statements of account in the shared C1 print document Pdoc and sends them to a
' modal preview, to the printer, or to a PDF that is handed to an e-mail dialog. Each button
' handler checks the date range and disables the form. It then calls PrintStatements, which walks
' the customer table, uses invoice and transaction records to decide whether each customer
' qualifies, works out the opening balance, and adds a header, footer and detail table for every
' customer that qualifies. FillPayDetail turns that opening balance into a running balance line by
' line. The customer, invoice, transaction and system-value tables are shared with the rest of the
' program, so their active index and cursor position change as these methods run, and several
' steps depend on the cursor sitting on the right record.
Imports C1.C1Preview
Imports VB = Microsoft.VisualBasic
Imports System.IO
Public Class PrState
    ''' <summary>
    ''' Set True by the preview and e-mail handlers and False by the print handler, on load and on
    ''' close.
    ''' </summary>
    Private lPreview As Boolean

    ''' <summary>
    ''' Opens the customer lookup dialog, searching by customer ID and seeded with the text already
    ''' in the code box. The shared iStrData is reset to a single space first, so that on OK the
    ''' code box takes iStrData as it stands after the dialog and never a value left from an earlier
    ''' lookup. The dialog is disposed on both the OK and cancel paths.
    ''' </summary>
    Private Sub LookCustomer()
        iStrData = " "
        Dim lookupbox As LookCust
        lookupbox = New LookCust(txtCust_Code.Text.ToString, "CUSTID")
        If lookupbox.ShowDialog = DialogResult.OK Then
            txtCust_Code.Text = iStrData.ToString
        End If
        lookupbox.Dispose()
    End Sub

    ''' <summary>
    ''' Same lookup as LookCustomer, but it searches by name and the result is written into the name
    ''' box. Both helpers share the one iStrData value, so only one lookup can be in progress at a
    ''' time.
    ''' </summary>
    Private Sub LookCustName()
        iStrData = " "
        Dim lookupbox As LookCust
        lookupbox = New LookCust(txtCustName.Text.ToString, "NAME")
        If lookupbox.ShowDialog = DialogResult.OK Then
            txtCustName.Text = iStrData.ToString
        End If
        lookupbox.Dispose()
    End Sub

    ''' <summary>
    ''' Releases the shared print document when the form closes, clears the preview flag and forces
    ''' a garbage collection, so the render tables and logo bitmaps built during printing are not
    ''' held until the next collection.
    ''' </summary>
    Private Sub PrState_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Pdoc.Dispose()
        lPreview = False
        GC.Collect()
    End Sub

    ''' <summary>
    ''' Makes Enter behave like Tab, moving focus to the next control. Marking the key handled stops
    ''' the focused control from also acting on Enter.
    ''' </summary>
    Private Sub PrState_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SendKeys.Send("{Tab}")
        End If
    End Sub

    Private Sub PrState_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        '******************************************************************************************************
        'Get Business info into Table
        '******************************************************************************************************
        Dim ReturnUserDataPath As String
        ReturnUserDataPath = SysFunc.ReturnUserDataPath.ToString
        ' Puts the system-values table on its first record. MakeHeader and MakeFooter later read
        ' the business name, address, phone, e-mail, web site and GST number from whatever record
        ' this table is on, so this positioning has to happen before any statement is built.
        TSysValueTable.First()

        ' MakeHeader loads Logo.Bmp from the user data path on every header it builds, and
        ' Image.FromFile throws if that file is absent.
        SysFunc.LoadSysLogoFile()

        '*****************************************************************************************************
        'Setup Tool tip box information in Tool tip object
        '******************************************************************************************************
        ToolTip.SetToolTip(btnExit, "Close and Exit Print Statements")
        ' In the code, a checked ChkAll lets any invoice with OutStand above zero qualify its
        ' customer whatever its date. In FillPayDetail it also replaces the Balance Forward row
        ' with one line for each invoice dated before the period that still has an amount
        ' outstanding.
        ToolTip.SetToolTip(ChkAll, "Check - prints all outstanding Invoices and detail between the dates. No check - prints balance owing as of from date and detail between the dates.")
        ' PrintStatements skips a customer whose EMail field is non-blank when this box is
        ' checked. It does this in an all-customer run, or when ChkPrAfter continues from a chosen
        ' customer. A single named customer is still printed even if an address is on file.
        ToolTip.SetToolTip(ChkEmailAddress, "Check - Do Not print to customers with e-mail address prints all outstanding Invoices and detail between the dates. No check - prints balance owing as of from date and detail between the dates.")
        ToolTip.SetToolTip(btnPrint, "Print Statements directly to Printer")
        ToolTip.SetToolTip(btnPreview, "Preview Statements")
        ToolTip.SetToolTip(btnEmail, "E-Mail Statement")
        ToolTip.SetToolTip(C1DFromDate, "Print From Invoice / Payment Date")
        ToolTip.SetToolTip(C1DToDate, "Print To Invoice / Payment Date")
        ' When ChkPrInv is checked, Preview and E-Mail are disabled by its CheckedChanged handler
        ' and by the re-enable checks in every button handler, so this option can only be reached
        ' through Print.
        ToolTip.SetToolTip(ChkPrInv, "Print Invoices Listed on Statement. Preview is not allowed in this option")
        ToolTip.SetToolTip(ChkPrAfter, "Check to Print all customers from customer name you entered in Customer Name above")
        ToolTip.SetToolTip(txtCust_Code, "Enter Customer Code you want print for or Print from - Press F5 or Double Click to Search / Browse Customer File")
        ToolTip.SetToolTip(txtCustName, "Enter Customer Name you want print for or Print from - Press F5 or Double Click to Search / Browse Customer File")

        '******************************************************************************************************
        'Fill in Status information for program.
        '******************************************************************************************************
        C1DFromDate.Value = VB.DateAdd(DateInterval.Day, -30, VB.Now.Date)   'Start Date.
        ' The default range runs from 30 days before today up to today. Both ends are whole dates
        ' with no time part, and every comparison later uses .Date, so invoices dated on either
        ' end day are included.
        C1DToDate.Value = VB.Now.Date    'End Date
        ChkAll.Checked = False
        lPreview = False
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Checks the two date controls, locks the form, builds the statements into Pdoc without
    ''' printing them, and shows them in a modal preview. Pdoc is cleared once the preview closes so
    ''' the next run starts from an empty document.
    ''' </summary>
    Private Sub btnPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPreview.Click
        Dim dFromDate, dToDate As Date

        '******************************************************************************************************
        'Validate text boxes contents, fill in variables with validated data to use for printing.
        '******************************************************************************************************
        If C1DToDate.ValueIsDbNull Then
            ' Both dates must be present. PrintStatements and FillPayDetail read C1DFromDate and
            ' C1DToDate directly, not the locals checked here, so a null value would reach them
            ' unchecked.
            MsgBox("Error in To Invoice / Payment Date!", MsgBoxStyle.OkOnly, "TO Invoice / Payment Date Validation")
            Exit Sub
        End If
        If C1DFromDate.ValueIsDbNull Then
            MsgBox("Error in From Invoice / Payment Date!", MsgBoxStyle.OkOnly, "From Invoice / Payment Date Validation")
            Exit Sub
        End If
        lPreview = True
        dFromDate = C1DFromDate.Value
        dToDate = C1DToDate.Value
        ' Only the date parts are compared. A From date later than the To date stops the run,
        ' while equal dates are accepted as a one-day range.
        If dFromDate.Date > dToDate.Date Then
            MsgBox("Error in Invoice / Payment Date Range!", MsgBoxStyle.OkOnly, "Invoice / Payment Date Range Validation")
            dFromDate = #12:00:00 AM#
            dToDate = #12:00:00 AM#
            Exit Sub
        End If

        Cursor.Current = Cursors.WaitCursor
        ' Every input the build reads is disabled while it runs. PrintStatements and FillPayDetail
        ' read the date controls, the code box and the check boxes themselves during the build, so
        ' a change made part way through would mix settings within one document.
        btnPreview.Enabled = False
        btnEmail.Enabled = False
        btnExit.Enabled = False
        btnPrint.Enabled = False
        C1DFromDate.Enabled = False
        C1DToDate.Enabled = False
        txtCust_Code.Enabled = False
        txtCustName.Enabled = False
        ' PrintStatements returns True only when at least one customer qualified and had a
        ' statement body rendered. On False the document was never started, so there is nothing to
        ' preview.
        If PrintStatements(False) Then
            Dim PrnPrv As PreviewNew
            ' The preview is shown modally, so Pdoc.Clear below runs only after the user has
            ' closed it.
            PrnPrv = New PreviewNew(Pdoc, "Print Statement", False)
            PrnPrv.ShowDialog(Me)
            PrnPrv.Dispose()
            Pdoc.Clear()
            GC.Collect()
        Else
            MsgBox("No statement data to print", MsgBoxStyle.Information, "Preview Statement")
        End If
        ' Preview and E-Mail come back only when neither ChkPrAfter nor ChkPrInv is checked. This
        ' is the same rule the two CheckedChanged handlers keep, so the buttons stay consistent
        ' with the boxes after a run.
        If Not ChkPrAfter.Checked And Not ChkPrInv.Checked Then
            btnPreview.Enabled = True
            btnEmail.Enabled = True
        End If
        btnExit.Enabled = True
        btnPrint.Enabled = True
        C1DFromDate.Enabled = True
        C1DToDate.Enabled = True
        txtCust_Code.Enabled = True
        txtCustName.Enabled = True
        dFromDate = #12:00:00 AM#
        dToDate = #12:00:00 AM#
        Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' Asks for a printer and then builds the statements for printing. When ChkPrInv is checked,
    ''' PrintStatements sends each customer's statement straight to the printer and follows it with
    ''' that customer's invoices, so its return value is not used on that path. Otherwise the
    ''' finished Pdoc is passed to PreviewNew with its last argument set to True.
    ''' </summary>
    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        Dim dFromDate, dToDate As Date

        '******************************************************************************************************
        'Validate text boxes contents, fill in variables with validated data to use for printing.
        '******************************************************************************************************
        If C1DToDate.ValueIsDbNull Then
            MsgBox("Error in To Invoice / Payment Date!", MsgBoxStyle.OkOnly, "TO Invoice / Payment Date Validation")
            Exit Sub
        End If
        If C1DFromDate.ValueIsDbNull Then
            MsgBox("Error in From Invoice / Payment Date!", MsgBoxStyle.OkOnly, "From Invoice / Payment Date Validation")
            Exit Sub
        End If
        ' A print run clears the preview flag that the preview and e-mail handlers set.
        lPreview = False
        dFromDate = C1DFromDate.Value
        dToDate = C1DToDate.Value
        If dFromDate.Date > dToDate.Date Then
            MsgBox("Error in Invoice / Payment Date Range!", MsgBoxStyle.OkOnly, "Invoice / Payment Date Range Validation")
            dFromDate = #12:00:00 AM#
            dToDate = #12:00:00 AM#
            Exit Sub
        End If
        Cursor.Current = Cursors.WaitCursor

        btnPreview.Enabled = False
        btnEmail.Enabled = False
        btnExit.Enabled = False
        btnPrint.Enabled = False
        Cursor.Current = Cursors.WaitCursor
        ' Nothing is built if the printer dialog is cancelled. The buttons are still re-enabled
        ' below.
        If PrDialog.ShowDialog = DialogResult.OK Then
            If ChkPrInv.Checked Then
                '******************************************************************************************************
                'Print Statement and Invoices listed on Statement 
                '******************************************************************************************************
                PrintStatements(True)
            Else
                '******************************************************************************************************
                'Print Statement, not invoices
                '******************************************************************************************************
                If PrintStatements(True) Then
                    Dim PrnPrv As PreviewNew
                    ' The same PreviewNew form is used as for preview, but with the last argument
                    ' True and shown modelessly with this form as owner.
                    PrnPrv = New PreviewNew(Pdoc, "Print Statement", True)
                    PrnPrv.Show(Me)
                    PrnPrv.Dispose()
                    Pdoc.Clear()
                    GC.Collect()
                    Me.Focus()
                Else
                    MsgBox("No statement data to print", MsgBoxStyle.Information, "Print Statement")
                End If
            End If
        End If
        Cursor.Current = Cursors.Default
        ' Same re-enable rule as in the preview handler. Unlike there, the date and customer boxes
        ' were never disabled on this path, so only the four buttons are restored.
        If Not ChkPrAfter.Checked And Not ChkPrInv.Checked Then
            btnPreview.Enabled = True
            btnEmail.Enabled = True
        End If
        btnExit.Enabled = True
        btnPrint.Enabled = True
        dFromDate = #12:00:00 AM#
        dToDate = #12:00:00 AM#
    End Sub

    ''' <summary>
    ''' Printing invoices with the statement is a direct-to-printer option, so Preview and E-Mail
    ''' are turned off while it is checked. Unchecking it restores them only if ChkPrAfter is also
    ''' clear, because a run over several customers cannot be previewed either.
    ''' </summary>
    Private Sub ChkPrInv_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkPrInv.CheckedChanged
        If ChkPrInv.Checked Then
            btnPreview.Enabled = False
            btnEmail.Enabled = False
        Else
            If Not ChkPrAfter.Checked Then
                btnPreview.Enabled = True
                btnEmail.Enabled = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Double-clicking the code box opens the search by customer ID.
    ''' </summary>
    Private Sub txtCust_Code_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCust_Code.DoubleClick
        LookCustomer()
    End Sub

    ''' <summary>
    ''' F5 opens the same search. Marking the key handled stops the text box from also acting on it.
    ''' </summary>
    Private Sub txtCust_Code_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCust_Code.KeyDown
        If e.KeyCode = Keys.F5 Then
            e.Handled = True
            LookCustomer()
        End If
    End Sub

    ''' <summary>
    ''' Runs when focus leaves the code box. E-Mail is disabled first and comes back only when a
    ''' code is entered, found on file, and neither ChkPrAfter nor ChkPrInv is checked, so e-mail
    ''' always has one known customer to address. An empty box skips the lookup and leaves E-Mail
    ''' off.
    ''' </summary>
    Private Sub txtCust_Code_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtCust_Code.Validating
        Dim CustCode As String
        CustCode = txtCust_Code.Text.ToString.ToUpper.Trim

        btnEmail.Enabled = False
        '******************************************************************************************************
        'If there is some data entered in the customer code then perform the following routine
        '******************************************************************************************************
        If CustCode.ToString.Length > 0 Then
            ' Codes shorter than 20 characters are padded through SysFunc.FillInSpace to length 20
            ' before the lookup. PrintStatements and the e-mail handler pad the code the same way
            ' before their own searches on CUSTOMER_CUSTID.
            If CustCode.ToString.Length < 20 Then
                CustCode = SysFunc.FillInSpace(CustCode.ToString, 20)
            End If
            '******************************************************************************************************
            'Find the customer code on file to see if we have an account for this customer
            '******************************************************************************************************
            If TCustomerTable.Find("CUST_ID:" & SysFunc.PrepareStr(CustCode.ToString), "CUSTOMER_CUSTID", False, False) Then
                '******************************************************************************************************
                'We have the customer code on file, move customer name into name text box for display.
                '******************************************************************************************************
                txtCustName.Text = DBFOpen.GetStrData(TCustomerTable, "Company").ToString.Trim
                ' The Find above leaves TCustomerTable on this customer, and the company name
                ' shown comes from that record.
                If Not ChkPrAfter.Checked And Not ChkPrInv.Checked Then
                    btnEmail.Enabled = True
                End If
            Else
                '******************************************************************************************************
                'Warn user that the customer code they entered does not yet exist on file.....clear field
                '******************************************************************************************************
                MsgBox("Customer Code NOT on File.", MsgBoxStyle.Critical, "Customer Code Validation")
                ' An unknown code is cleared and e.Cancel keeps focus in the box, so the user
                ' cannot move on with a code that PrintStatements would fail to find.
                txtCust_Code.Clear()
                e.Cancel = True
            End If
        End If
        CustCode = Nothing
    End Sub

    ''' <summary>
    ''' Prints the invoices behind one customer's statement. It selects invoice number, date and
    ''' customer ID from the INVOICE table for that customer within the date range, ordered by
    ''' invoice number, and passes the rows to the PrInvoice dialog. cCust is the Cust_Id value as
    ''' read from the customer table in PrintStatements, so it carries the same padding as the
    ''' stored key.
    ''' </summary>
    Private Sub LoadAndPrintInv(ByVal cCust As String)
        Dim ds As DataSet = New DataSet
        Dim selectCmdSql As String
        Dim ai_Cols As String
        Dim dFromDate, dToDate As Date

        ai_Cols = "INVOICE, INVDATE, CUST_ID"

        dFromDate = C1DFromDate.Value
        dToDate = C1DToDate.Value
        ' The customer ID goes in as the @CustId parameter. The two dates are built into the SQL
        ' text through SysFunc's database date formatters, with the upper bound using the Time
        ' variant of the formatter.
        selectCmdSql = "SELECT " & ai_Cols.ToString & " FROM INVOICE WHERE " & _
                        "CUST_ID = @CustId"

        selectCmdSql = selectCmdSql.ToString & " AND (" & _
                        "INVDATE BETWEEN '" & SysFunc.RetDBDateFormat(dFromDate.Date) & "' AND '" & SysFunc.RetDBDateFormatTime(dToDate.Date) & "')"

        selectCmdSql = selectCmdSql.ToString & " ORDER BY INVOICE"

        Cursor.Current = Cursors.WaitCursor

        '******************************************************************************************************
        'Open the Database connection, populate the dataset table - Recordset with invoice data.
        '******************************************************************************************************
        Try
            ' The command runs on the shared TConn connection, and the adapter opens and fills the
            ' INVOICE table of the local DataSet from it.
            Dim cmdDB As New VistaDB.Provider.VistaDBCommand(selectCmdSql.ToString, TConn)
            cmdDB.Parameters.AddWithValue("@CustId", cCust.ToString)
            Dim cnDB As New VistaDB.Provider.VistaDBDataAdapter(cmdDB)
            cnDB.Fill(ds, "INVOICE")
            cnDB.Dispose()
            cmdDB.Dispose()
        Catch ex As Exception
            ' An SQL error is reported and the method carries on. The INVOICE table is then
            ' missing from the DataSet, so the check below skips the print dialog.
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Invoice Database Connection - SQL Error")
        End Try
        ' The invoice dialog opens only when the query returned rows. A customer with no invoices
        ' dated in the range gets the statement alone.
        If ds.Tables("INVOICE") IsNot Nothing AndAlso ds.Tables("INVOICE").DefaultView.Count > 0 Then
            Dim PrinvDialog As PrInvoice
            ' ShowDialog blocks, so this customer's invoices are finished before PrintStatements
            ' moves on to the next customer.
            PrinvDialog = New PrInvoice(0, ds, "STATEMENT", " ")
            PrinvDialog.ShowDialog(Me)
            PrinvDialog.Dispose()
        End If
        ds.Dispose()
        ds = Nothing
        dToDate = #12:00:00 AM#
        dFromDate = #12:00:00 AM#
        selectCmdSql = Nothing
        ai_Cols = Nothing
        Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' Builds statements for one customer, for the chosen customer and every later one, or for all
    ''' customers, and returns True if any statement body was added to Pdoc. For each customer it
    ''' walks the invoices, drops bad-debt, OPEN-status and void invoices, and marks the customer as
    ''' qualifying when an invoice or one of its transactions falls in the date range. It also
    ''' qualifies when ChkAll is checked and an invoice still has an amount outstanding. The amounts
    ''' dated before the period are summed into nOpen, which MakeBody shows as the opening balance.
    ''' </summary>
    Private Function PrintStatements(ByVal lToPrint As Boolean) As Boolean
        Dim lNewPage, lPrintInv, lFound, lQual, lEmail As Boolean
        Dim cCust, cCustName As String
        Dim dFromDate, dToDate As Date
        Dim nOpen As Double = 0.0
        Dim nInvNo As Long = 0
        ' lNewPage stays True until the first qualifying customer starts the document. lPrintInv
        ' records that at least one body was rendered and becomes the return value.
        lNewPage = True : lPrintInv = False
        lFound = False : lQual = False
        lEmail = False : cCust = "" : cCustName = ""

        Cursor.Current = Cursors.WaitCursor
        dFromDate = C1DFromDate.Value
        dToDate = C1DToDate.Value
        ' The code box is read directly, upper-cased and trimmed. A non-empty code switches the
        ' run into single-customer mode, or into continue-from-here mode when ChkPrAfter is
        ' checked.
        cCust = txtCust_Code.Text.ToString.ToUpper.Trim

        TCustomerTable.ActiveIndex = "CUSTOMER_COMPANY"

        If cCust.ToString.Length > 0 Then
            If cCust.ToString.Length < 20 Then
                cCust = SysFunc.FillInSpace(cCust.ToString, 20)
            End If
            ' The validating handler has already turned away codes not on file, so this Find
            ' places TCustomerTable on the chosen customer, the starting point for the loop below.
            TCustomerTable.Find("CUST_ID:" & SysFunc.PrepareStr(cCust.ToString), "CUSTOMER_CUSTID", False, False)
        Else
            ' With no code entered, the user confirms an all-customer run. Answering No returns
            ' False, and each caller then reports that there is no statement data.
            If MsgBox("Print Statements for All Customers with Oustanding Balances?", MsgBoxStyle.YesNo, "Print Statements") = MsgBoxResult.No Then
                lNewPage = False : cCust = Nothing
                cCustName = Nothing : dFromDate = #12:00:00 AM#
                dToDate = #12:00:00 AM# : lQual = False : nInvNo = 0
                nOpen = 0.0 : lEmail = False : lPrintInv = False
                lFound = False
                PrintStatements = False
                Exit Function
            Else
                '******************************************************************************************************
                'Loop through
                '******************************************************************************************************
                TCustomerTable.First()
            End If
        End If
        ' Customers are stepped in CUSTOMER_COMPANY order. After the Find by ID, Next moves on by
        ' company name from that record, which is what lets ChkPrAfter print the chosen customer
        ' and every customer after it by name.
        TCustomerTable.ActiveIndex = "CUSTOMER_COMPANY"
        While Not TCustomerTable.EndOfTable
            lQual = False : nOpen = 0.0 : lEmail = False
            ' E-mail skipping applies in single-customer mode only when ChkPrAfter is checked, and
            ' always applies in an all-customer run. lEmail, nOpen and lQual are reset at the top
            ' so nothing carries over from the previous customer.
            If cCust.ToString.Length > 0 Then
                If ChkPrAfter.Checked Then
                    If ChkEmailAddress.Checked Then
                        If DBFOpen.GetStrData(TCustomerTable, "EMail").ToString.Trim.Length > 0 Then
                            lEmail = True
                        End If
                    End If
                End If
            Else
                If ChkEmailAddress.Checked Then
                    If DBFOpen.GetStrData(TCustomerTable, "EMail").ToString.Trim.Length > 0 Then
                        lEmail = True
                    End If
                End If
            End If
            If Not lEmail Then
                ' Despite its name, cCustName holds the Cust_Id field, untrimmed. It serves as the
                ' invoice search key and is passed on to MakeBody and LoadAndPrintInv.
                cCustName = DBFOpen.GetStrData(TCustomerTable, "Cust_Id").ToString

                TInvoiceTable.ActiveIndex = "INVOICE_CUSTINV"
                ' Finds this customer's first invoice in INVOICE_CUSTINV. The loop then reads rows
                ' until Cust_Id changes or the table ends, so it sees every invoice of this
                ' customer in that index's order.
                If TInvoiceTable.Find("CUST_ID:" & SysFunc.PrepareStr(cCustName.ToString), "INVOICE_CUSTINV", True, False) Then
                    While DBFOpen.GetStrData(TInvoiceTable, "Cust_Id").ToString = cCustName.ToString And Not TInvoiceTable.EndOfTable
                        lFound = True
                        ' lFound starts True for each invoice and is turned off by any exclusion.
                        ' A bad debt is excluded unless ChkBadDebt is checked; an invoice whose
                        ' InvStat is OPEN is always excluded, as is a void one.
                        If Not ChkBadDebt.Checked Then
                            If DBFOpen.GetBooleanData(TInvoiceTable, "BadDebt") Then
                                lFound = False
                            End If
                        End If

                        If DBFOpen.GetStrData(TInvoiceTable, "InvStat").ToString.Trim.ToUpper = "OPEN" Then
                            lFound = False
                        End If
                        If DBFOpen.GetBooleanData(TInvoiceTable, "Void") Then
                            lFound = False
                        End If

                        If lFound Then
                            ' An invoice dated inside the inclusive date range qualifies the
                            ' customer. With ChkAll checked, any OutStand above zero also
                            ' qualifies it whatever its date.
                            If TInvoiceTable.Get("InvDate").Value >= dFromDate.Date And TInvoiceTable.Get("InvDate").Value <= dToDate.Date Then
                                lQual = True
                            End If
                            If ChkAll.Checked = True And DBFOpen.GetDoubleData(TInvoiceTable, "OutStand") > 0.0 Then
                                lQual = True
                            End If
                            nInvNo = DBFOpen.GetInt64Data(TInvoiceTable, "Invoice")
                            TTransTable.ActiveIndex = "TRANS_INVOICE"
                            ' Walks every transaction of this invoice in TRANS_INVOICE order. Rows
                            ' with a null TransDate are ignored, both for qualifying the customer
                            ' and for the opening balance.
                            If TTransTable.Find("INVOICE:" & nInvNo, "TRANS_INVOICE", True, False) Then
                                While DBFOpen.GetInt64Data(TTransTable, "Invoice") = nInvNo And Not TTransTable.EndOfTable
                                    If Not TTransTable.Get("TransDate").IsNull Then
                                        ' A transaction dated inside the range qualifies the
                                        ' customer even when the invoice itself is dated earlier,
                                        ' so a payment made in the period against an older invoice
                                        ' is enough to produce a statement.
                                        If TTransTable.Get("TransDate").Value >= dFromDate.Date And TTransTable.Get("TransDate").Value <= dToDate.Date Then
                                            lQual = True
                                        End If
                                        If DBFOpen.GetStrData(TTransTable, "TransType") = "I" Then
                                            If TInvoiceTable.Get("InvDate").Value < dFromDate.Date Then
                                                nOpen = nOpen + DBFOpen.GetDoubleData(TTransTable, "Total")
                                            End If
                                        Else
                                            If TTransTable.Get("TransDate").Value < dFromDate.Date Then
                                                nOpen = nOpen + DBFOpen.GetDoubleData(TTransTable, "Total")
                                            End If
                                        End If
                                    End If
                                    TTransTable.Next()
                                End While
                            End If
                        End If
                        ' Next moves to this customer's next invoice in INVOICE_CUSTINV order. The
                        ' loop stops at the first row with another Cust_Id or at the end of the
                        ' table.
                        TInvoiceTable.ActiveIndex = "INVOICE_CUSTINV"
                        TInvoiceTable.Next()
                    End While
                End If

                ' Page margins, font and text colour are set again for every qualifying customer.
                ' On the ChkPrInv path, Pdoc.Clear starts a new document for each customer.
                If lQual Then
                    Pdoc.AllowNonReflowableDocs = True
                    Pdoc.PageLayout.PageSettings.LeftMargin = ".3in"
                    Pdoc.PageLayout.PageSettings.RightMargin = ".3in"
                    Pdoc.PageLayout.PageSettings.TopMargin = ".3in"
                    Pdoc.PageLayout.PageSettings.BottomMargin = ".3in"
                    Pdoc.Style.FontName = "Times New Roman"
                    Pdoc.Style.TextColor = Color.Blue

                    ' The first qualifying customer opens the document with StartDoc. Each later
                    ' customer adds a page-break block so that its statement starts on a new page.
                    If lNewPage Then
                        lNewPage = False
                        MakeHeader()
                        MakeFooter()
                        Pdoc.StartDoc()
                    Else
                        MakeHeader()
                        MakeFooter()
                        InvPageBreak()
                    End If

                    ' Header and footer are rebuilt right before the body because MakeHeader reads
                    ' the customer address from TCustomerTable's current record. Each call assigns
                    ' a new page header and footer to Pdoc.PageLayout, so the pages from here on
                    ' carry this customer's details.
                    MakeHeader()
                    MakeFooter()
                    MakeBody(cCustName.ToString, nOpen)
                    lPrintInv = True
                    ' With ChkPrInv checked, each statement is closed, printed and followed by its
                    ' invoices before the next customer is read. The new PrinterSettings describes
                    ' the default printer.
                    If ChkPrInv.Checked Then
                        Pdoc.EndDoc()
                        Dim printerSettings As New System.Drawing.Printing.PrinterSettings
                        Pdoc.Print(printerSettings, True)
                        Application.DoEvents()
                        Pdoc.Generate()
                        'Print Invoice after the statement
                        LoadAndPrintInv(cCustName.ToString)
                        ' Afterwards the document is cleared and restarted with fresh header and
                        ' footer tables, so the next qualifying customer is added to an empty,
                        ' open document.
                        printerSettings = Nothing
                        Pdoc.Clear()
                        MakeHeader()
                        MakeFooter()
                        Pdoc.StartDoc()
                    End If
                End If
            End If
            'Make sure for single customer..we print only one customer - Once 
            If Not ChkPrAfter.Checked And txtCust_Code.Text.ToString.Trim.Length > 0 Then
                Exit While
            Else
                TCustomerTable.ActiveIndex = "CUSTOMER_COMPANY"
                TCustomerTable.Next()
            End If

        End While
        ' On the ChkPrInv path each document was already ended before printing, so only the normal
        ' path closes the document here, and only if something was added to it.
        If Not ChkPrInv.Checked And lPrintInv Then
            Pdoc.EndDoc()
        End If
        lNewPage = False : cCust = Nothing
        cCustName = Nothing : dFromDate = #12:00:00 AM#
        dToDate = #12:00:00 AM# : lQual = False : nInvNo = 0
        nOpen = 0.0 : lEmail = False : lFound = False
        ' The caller uses this to decide between preview, print or export and the "No statement
        ' data" message.
        PrintStatements = lPrintInv
        lPrintInv = False
    End Function

    ''' <summary>
    ''' Adds an empty table whose BreakBefore is set to Page, which forces the content that follows
    ''' onto a new page.
    ''' </summary>
    Private Sub InvPageBreak()
        Dim StatementTbl As RenderTable
        StatementTbl = New RenderTable(Pdoc)
        StatementTbl.BreakBefore = BreakEnum.Page
        Pdoc.RenderBlock(StatementTbl)
        StatementTbl = Nothing
    End Sub

    ''' <summary>
    ''' Returns True only when ChkBadDebt is unchecked, the invoice is found in INVOICE_INVOICE and
    ''' its BadDebt flag is set. A missing invoice returns False. The Find moves TInvoiceTable's
    ''' cursor, so callers must find the invoice again before reading its fields.
    ''' </summary>
    Private Function CheckBadDebt(ByVal nInv As Long) As Boolean
        CheckBadDebt = False
        '******************************************************************************************************
        'Check and search the Invoice file to see if it is a Bad Debt
        '******************************************************************************************************
        If Not ChkBadDebt.Checked Then
            If TInvoiceTable.Find("INVOICE:" & nInv, "INVOICE_INVOICE", False, False) Then
                If DBFOpen.GetBooleanData(TInvoiceTable, "BadDebt") = True Then
                    CheckBadDebt = True
                End If
            End If
        End If
        '******************************************************************************************************
        'Found the invoice return True or False
        '******************************************************************************************************
    End Function

    Private Sub txtCustName_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCustName.DoubleClick
        LookCustName()
    End Sub

    Private Sub txtCustName_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCustName.KeyDown
        If e.KeyCode = Keys.F5 Then
            e.Handled = True
            LookCustName()
        End If
    End Sub

    Private Sub txtCustName_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtCustName.Validating
        Dim CustName As String

        CustName = txtCustName.Text.ToString.ToUpper.Trim
        btnEmail.Enabled = False

        '******************************************************************************************************
        'If there is some data entered in the customer name then perform the following routine
        '******************************************************************************************************
        If CustName.ToString.Length > 0 Then
            If CustName.ToString.Length < 50 Then
                CustName = SysFunc.FillInSpace(CustName.ToString, 50)
            End If
            '******************************************************************************************************
            'Find the customer name on file to see if we have an account for this customer
            '******************************************************************************************************
            If TCustomerTable.Find("COMPANY:" & SysFunc.PrepareStr(CustName.ToString), "CUSTOMER_COMPANY", True, False) Then
                '******************************************************************************************************
                'We have the customer name on file, move customer code into code text box for display.
                '******************************************************************************************************
                txtCust_Code.Text = DBFOpen.GetStrData(TCustomerTable, "Cust_Id").ToString.Trim
                If Not ChkPrAfter.Checked And Not ChkPrInv.Checked Then
                    btnEmail.Enabled = True
                End If
            Else
                '******************************************************************************************************
                'Warn user that the customer name they entered does not yet exist on file.....clear field
                '******************************************************************************************************
                MsgBox("Customer Name NOT on File.", MsgBoxStyle.Critical, "Customer Name Validation")
                txtCustName.Clear()
            End If
        End If
        CustName = Nothing
    End Sub

    Private Sub ChkPrAfter_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkPrAfter.CheckedChanged
        If ChkPrAfter.Checked Then
            btnPreview.Enabled = False
        Else
            If Not ChkPrInv.Checked Then
                btnPreview.Enabled = True
            End If
        End If
    End Sub

    Private Sub btnEmail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEmail.Click
        Dim dFromDate, dToDate As Date

        '******************************************************************************************************
        'Validate text boxes contents, fill in variables with validated data to use for printing.
        '******************************************************************************************************
        If MsgBox("E-Mail Statement in PDF format?", MsgBoxStyle.YesNo, "E-Mail Statement") = MsgBoxResult.Yes Then
            '**********************************************************************
            'User selected Yes
            '**********************************************************************
            If C1DToDate.ValueIsDbNull Then
                MsgBox("Error in To Invoice / Payment Date!", MsgBoxStyle.OkOnly, "TO Invoice / Payment Date Validation")
                Exit Sub
            End If
            If C1DFromDate.ValueIsDbNull Then
                MsgBox("Error in From Invoice / Payment Date!", MsgBoxStyle.OkOnly, "From Invoice / Payment Date Validation")
                Exit Sub
            End If
            lPreview = True
            dFromDate = C1DFromDate.Value
            dToDate = C1DToDate.Value
            If dFromDate.Date > dToDate.Date Then
                dFromDate = #12:00:00 AM#
                dToDate = #12:00:00 AM#
                MsgBox("Error in Invoice / Payment Date Range!", MsgBoxStyle.OkOnly, "Invoice / Payment Date Range Validation")
                Exit Sub
            End If
            Cursor.Current = Cursors.WaitCursor
            btnPreview.Enabled = False
            btnEmail.Enabled = False
            btnExit.Enabled = False
            btnPrint.Enabled = False
            C1DFromDate.Enabled = False
            C1DToDate.Enabled = False
            txtCust_Code.Enabled = False
            txtCustName.Enabled = False
            Cursor.Current = Cursors.WaitCursor
            Dim frmStat As frmStatus
            frmStat = New frmStatus
            frmStat.Show("Creating PDF File.... Please wait.....")
            If PrintStatements(False) Then
                Cursor.Current = Cursors.WaitCursor
                Pdoc.Export(SysFunc.ReturnUserDataPath.ToString & "STATE.PDF", True)
                Cursor.Current = Cursors.WaitCursor
                frmStat.Dispose()
                Dim cCust, cTo, cCC, cTo2, cSubject As String
                cCust = "" : cTo = "" : cCC = "" : cTo2 = "" : cSubject = ""
                cCust = txtCust_Code.Text.ToString.Trim
                cCust = SysFunc.FillInSpace(cCust.ToString, 20)
                If TCustomerTable.Find("CUST_ID:" & SysFunc.PrepareStr(cCust.ToString), "CUSTOMER_CUSTID", False, False) Then
                    cTo = DBFOpen.GetStrData(TCustomerTable, "EMail").ToString.Trim.ToLower
                    cCC = DBFOpen.GetStrData(TCustomerTable, "EMail2").ToString.Trim.ToLower
                    cTo2 = DBFOpen.GetStrData(TCustomerTable, "EMail3").ToString.Trim.ToLower
                End If
                Dim cBody As String = "STATEMENT Attached in PDF format"
                cSubject = "Re: Statement of Accounts"
                Dim eMsg As EMail = New EMail(cTo.ToString, cCC.ToString, cTo2.ToString, cBody, "STATE.PDF", cSubject.ToString)
                eMsg.ShowDialog()
                eMsg.Dispose()
                Me.Refresh()
                cCust = Nothing : cTo = Nothing : cCC = Nothing : cBody = Nothing : cSubject = Nothing : cTo2 = Nothing
            Else
                MsgBox("No statement data to create E-Mail file with.", MsgBoxStyle.Information, "E-Mail Statement")
                frmStat.Dispose()
            End If
            Cursor.Current = Cursors.Default
            If Not ChkPrAfter.Checked And Not ChkPrInv.Checked Then
                btnPreview.Enabled = True
                btnEmail.Enabled = True
            End If
            btnExit.Enabled = True
            btnPrint.Enabled = True
            C1DFromDate.Enabled = True
            C1DToDate.Enabled = True
            txtCust_Code.Enabled = True
            txtCustName.Enabled = True
            dFromDate = #12:00:00 AM#
            dToDate = #12:00:00 AM#
            GC.Collect()
            Cursor.Current = Cursors.Default
        Else
            '**********************************************************************
            'User selected No....So Exit
            '**********************************************************************
            Exit Sub
        End If

    End Sub

    ''' <summary>
    ''' Renders one customer's detail table into Pdoc with all grid lines on. FillPayDetail does the
    ''' row building and the running-balance arithmetic.
    ''' </summary>
    Private Sub MakeBody(ByVal cCust As String, ByVal nOpen As Double)
        Dim others As New RenderTable(Pdoc)
        others = FillPayDetail(others, cCust.ToString, nOpen)
        others.Style.GridLines.All = LineDef.Default
        others.Style.GridLines.Horz = LineDef.Default
        others.Style.GridLines.Vert = LineDef.Default
        Pdoc.RenderBlock(others)
        others = Nothing
    End Sub

    ''' <summary>
    ''' Fills the transaction table for one customer, starting the running balance nTotal at the
    ''' opening balance nOpen. It then walks the customer's transactions in TRANS_CUSTID order, one
    ''' invoice group at a time. Each group that is not a bad debt and whose invoice is on file adds
    ''' its in-range rows, and groups that fail either test are skipped. It finishes by padding the
    ''' table, adding the tax summary and adding the balance due.
    ''' </summary>
    Private Function FillPayDetail(ByVal rDetail As RenderTable, ByVal cCust As String, ByVal nOpen As Double) As RenderTable
        Dim iCount As Integer = 1
        Dim nTotal As Double = 0.0
        Dim cDesc, cDetail As String : cDesc = "" : cDetail = ""
        Dim dFromDate, dToDate As Date : Dim nTot, nGst, nTax1, nTax2 As Double
        nTot = 0.0 : nGst = 0.0 : nTax1 = 0.0 : nTax2 = 0.0
        rDetail.CellStyle.Padding.All = "1mm"
        rDetail.Style.FontSize = 10
        ' Row 0 holds the column titles and is marked as a page header row group, so it repeats at
        ' the top of every page this table spans.
        rDetail.RowGroups(0, 1).Header = TableHeaderEnum.Page
        rDetail.Rows(0).Style.TextColor = Color.Black
        rDetail.Rows(0).Style.BackColor = Color.LightGray
        rDetail.Cells(0, 0).Text = "DATE"
        rDetail.Cells(0, 1).Text = "DESCRIPTION"
        rDetail.Cells(0, 2).Text = "UNIT #"
        rDetail.Cells(0, 3).Text = "DEBIT"
        rDetail.Cells(0, 4).Text = "CREDIT"
        rDetail.Cells(0, 5).Text = "BALANCE"

        rDetail.Cols(0).SizingMode = TableSizingModeEnum.Fixed
        rDetail.Cols(2).SizingMode = TableSizingModeEnum.Fixed
        rDetail.Cols(3).SizingMode = TableSizingModeEnum.Fixed
        rDetail.Cols(3).Style.TextAlignHorz = AlignHorzEnum.Right
        rDetail.Cols(4).SizingMode = TableSizingModeEnum.Fixed
        rDetail.Cols(4).Style.TextAlignHorz = AlignHorzEnum.Right
        rDetail.Cols(5).SizingMode = TableSizingModeEnum.Fixed
        rDetail.Cols(5).Style.TextAlignHorz = AlignHorzEnum.Right
        rDetail.Rows(0).Style.FontBold = True

        dFromDate = C1DFromDate.Value
        dToDate = C1DToDate.Value
        nTotal = nOpen
        ' Without ChkAll the first data row is the Balance Forward line, dated at the From date
        ' and showing nOpen. With ChkAll that row is left out, but nTotal still starts from nOpen.
        If Not ChkAll.Checked Then
            rDetail.Cells(iCount, 0).Text = Format(C1DFromDate.Value, "MMM dd, yyyy")
            rDetail.Cells(iCount, 1).Text = "Balance Forward"
            rDetail.Cells(iCount, 5).Text = Format(nTotal, "$###,###,##0.00")
            rDetail.Rows(iCount).Style.TextColor = Color.Blue
            rDetail.Rows(iCount).Style.FontSize = 9
            iCount = iCount + 1
        End If

        Dim lFound As Boolean = False
        Dim lQual As Boolean = False
        Dim nCurrInv As Long = 0
        ' The customer's transactions are read in TRANS_CUSTID order. Each pass of the outer loop
        ' takes in one run of adjacent rows that share an invoice number, so an invoice is handled
        ' as a single group only when the index keeps its rows together.
        TTransTable.ActiveIndex = "TRANS_CUSTID"

        If TTransTable.Find("CUST_ID:" & SysFunc.PrepareStr(cCust.ToString), "TRANS_CUSTID", True, False) Then
            While DBFOpen.GetStrData(TTransTable, "Cust_Id").ToString.Trim = cCust.ToString.Trim And Not TTransTable.EndOfTable
                lFound = True
                ' A bad-debt invoice (when ChkBadDebt is unchecked) skips its whole group through
                ' the loop at the bottom. CheckBadDebt moves TInvoiceTable, which is why the
                ' invoice is found again just below.
                If CheckBadDebt(DBFOpen.GetInt64Data(TTransTable, "Invoice")) Then
                    lFound = False
                End If
                If lFound Then
                    cDesc = " "
                    ' cDesc is reset to a single space and then takes the invoice's UnitNo, which
                    ' fills the UNIT # column for every row in this group. If the invoice is not
                    ' on file, the group is skipped.
                    If TInvoiceTable.Find("INVOICE:" & DBFOpen.GetInt64Data(TTransTable, "Invoice"), "INVOICE_INVOICE", False, False) Then
                        nCurrInv = DBFOpen.GetInt64Data(TInvoiceTable, "Invoice")
                        cDesc = DBFOpen.GetStrData(TInvoiceTable, "UnitNo").ToString.Trim
                        ' With ChkAll, an invoice dated before the period that still has an amount
                        ' outstanding is listed with its total as a debit and its Amt_Paid,
                        ' negated, as a credit. Its taxes are added to the summary, but the row
                        ' shows no balance and nTotal is not changed.
                        If TInvoiceTable.Get("InvDate").Value < dFromDate.Date And ChkAll.Checked Then
                            If DBFOpen.GetDoubleData(TInvoiceTable, "Outstand") > 0.0 Then
                                nTot = nTot + DBFOpen.GetDoubleData(TInvoiceTable, "Gst")
                                nTot = Math.Round(nTot, 2)
                                nGst = nGst + DBFOpen.GetDoubleData(TInvoiceTable, "Pst")
                                nGst = Math.Round(nGst, 2)
                                nTax1 = nTax1 + DBFOpen.GetDoubleData(TInvoiceTable, "OtherTax1")
                                nTax1 = Math.Round(nTax1, 2)
                                nTax2 = nTax2 + DBFOpen.GetDoubleData(TInvoiceTable, "OtherTax2")
                                nTax2 = Math.Round(nTax2, 2)
                                rDetail.Cells(iCount, 0).Text = Format(TInvoiceTable.Get("InvDate").Value, "MMM dd, yyyy")
                                rDetail.Rows(iCount).Style.TextColor = Color.Blue
                                rDetail.Cells(iCount, 1).Text = "Invoice #: " & DBFOpen.GetInt64Data(TInvoiceTable, "Invoice")
                                rDetail.Cells(iCount, 2).Text = cDesc.ToString.Trim
                                rDetail.Cells(iCount, 3).Text = Format(DBFOpen.GetDoubleData(TInvoiceTable, "Total"), "$###,###,##0.00")
                                rDetail.Cells(iCount, 4).Text = Format(DBFOpen.GetDoubleData(TInvoiceTable, "Amt_Paid") * -1.0, "($###,###,##0.00)")
                                rDetail.Cells(iCount, 4).Style.FontSize = 9
                                iCount = iCount + 1
                                ' A nonzero Interest adds a note row under the invoice line,
                                ' spanning columns 1 to 3.
                                If DBFOpen.GetDoubleData(TInvoiceTable, "Interest") <> 0.0 Then
                                    rDetail.Cells(iCount, 1).SpanCols = 3
                                    rDetail.Cells(iCount, 1).Text = "Overdue Interest Included: " & Format(DBFOpen.GetDoubleData(TInvoiceTable, "Interest"), "$#,###,##0.00")
                                    iCount = iCount + 1
                                End If
                            End If
                        End If
                        ' Handles every transaction row of this invoice group. Rows dated outside
                        ' the range are passed over, since the earlier ones were already summed
                        ' into the opening balance by PrintStatements.
                        Do While DBFOpen.GetStrData(TTransTable, "Cust_Id").ToString.Trim = cCust.ToString.Trim And Not TTransTable.EndOfTable And DBFOpen.GetInt64Data(TTransTable, "Invoice") = nCurrInv
                            If TTransTable.Get("TransDate").Value >= dFromDate.Date And TTransTable.Get("TransDate").Value <= dToDate.Date Then
                                lQual = True
                                If DBFOpen.GetStrData(TTransTable, "TransType").ToString = "I" And TInvoiceTable.Get("InvDate").Value < dFromDate.Date Then
                                    lQual = False
                                End If
                                If lQual Then
                                    If DBFOpen.GetStrData(TTransTable, "TransType").ToString = "I" Then
                                        nTotal = nTotal + DBFOpen.GetDoubleData(TTransTable, "Total")
                                        nTot = nTot + DBFOpen.GetDoubleData(TTransTable, "Gst")
                                        nTot = Math.Round(nTot, 2)
                                        nGst = nGst + DBFOpen.GetDoubleData(TTransTable, "Pst")
                                        nGst = Math.Round(nGst, 2)
                                        nTax1 = nTax1 + DBFOpen.GetDoubleData(TTransTable, "OtherTax1")
                                        nTax1 = Math.Round(nTax1, 2)
                                        nTax2 = nTax2 + DBFOpen.GetDoubleData(TTransTable, "OtherTax2")
                                        nTax2 = Math.Round(nTax2, 2)
                                        rDetail.Cells(iCount, 0).Text = Format(TInvoiceTable.Get("InvDate").Value, "MMM dd, yyyy")
                                        rDetail.Rows(iCount).Style.TextColor = Color.Blue
                                        rDetail.Cells(iCount, 1).Text = "Invoice #: " & DBFOpen.GetInt64Data(TTransTable, "Invoice")
                                        rDetail.Cells(iCount, 2).Text = cDesc.ToString.Trim
                                        rDetail.Cells(iCount, 3).Text = Format(DBFOpen.GetDoubleData(TTransTable, "Total"), "$###,###,##0.00")
                                        rDetail.Cells(iCount, 5).Text = Format(nTotal, "$###,###,##0.00")
                                        rDetail.Cells(iCount, 4).Style.FontSize = 9
                                        iCount = iCount + 1
                                        If DBFOpen.GetDoubleData(TInvoiceTable, "Interest") <> 0.0 Then
                                            rDetail.Cells(iCount, 1).SpanCols = 3
                                            rDetail.Cells(iCount, 1).Text = "Overdue Interest Included: " & Format(DBFOpen.GetDoubleData(TInvoiceTable, "Interest"), "$#,###,##0.00")
                                            iCount = iCount + 1
                                        End If

                                    End If
                                    ' P rows are payments. Total is added to the balance and shown
                                    ' negated in the credit column. Example: with a balance of 400
                                    ' and a payment row Total of -150, the balance becomes 250 and
                                    ' the credit cell reads ($150.00).
                                    If DBFOpen.GetStrData(TTransTable, "TransType").ToString = "P" Then
                                        nTotal = nTotal + DBFOpen.GetDoubleData(TTransTable, "Total")
                                        cDetail = "Payment - " & DBFOpen.GetStrData(TTransTable, "PayType").ToString.Trim & " " & DBFOpen.GetStrData(TTransTable, "CheqNo").ToString.TrimEnd
                                        cDetail = cDetail.ToString.Trim
                                        cDetail = cDetail.ToString & " - Applied to Invoice #: " & DBFOpen.GetInt64Data(TTransTable, "Invoice")
                                        cDetail = cDetail.ToString.Trim

                                        rDetail.Cells(iCount, 0).Text = Format(TTransTable.Get("TransDate").Value, "MMM dd, yyyy")
                                        rDetail.Rows(iCount).Style.TextColor = Color.Blue
                                        rDetail.Cells(iCount, 1).Text = cDetail.ToString.Trim
                                        rDetail.Cells(iCount, 2).Text = cDesc.ToString.Trim
                                        rDetail.Cells(iCount, 4).Text = Format(DBFOpen.GetDoubleData(TTransTable, "Total") * -1.0, "($###,###,##0.00)")
                                        rDetail.Cells(iCount, 5).Text = Format(nTotal, "$###,###,##0.00")
                                        rDetail.Cells(iCount, 4).Style.FontSize = 9
                                        iCount = iCount + 1
                                    End If
                                    ' X rows are debit notes, dated by the transaction. Like
                                    ' invoices, they add to the balance and the tax sums and show
                                    ' Total as a debit.
                                    If DBFOpen.GetStrData(TTransTable, "TransType").ToString = "X" Then
                                        nTotal = nTotal + DBFOpen.GetDoubleData(TTransTable, "Total")
                                        nTot = nTot + DBFOpen.GetDoubleData(TTransTable, "Gst")
                                        nTot = Math.Round(nTot, 2)
                                        nGst = nGst + DBFOpen.GetDoubleData(TTransTable, "Pst")
                                        nGst = Math.Round(nGst, 2)
                                        nTax1 = nTax1 + DBFOpen.GetDoubleData(TTransTable, "OtherTax1")
                                        nTax1 = Math.Round(nTax1, 2)
                                        nTax2 = nTax2 + DBFOpen.GetDoubleData(TTransTable, "OtherTax2")
                                        nTax2 = Math.Round(nTax2, 2)
                                        rDetail.Cells(iCount, 0).Text = Format(TTransTable.Get("TransDate").Value, "MMM dd, yyyy")
                                        rDetail.Rows(iCount).Style.TextColor = Color.Blue
                                        rDetail.Cells(iCount, 1).Text = "DEBIT NOTE - Invoice #: " & DBFOpen.GetInt64Data(TTransTable, "Invoice")
                                        rDetail.Cells(iCount, 2).Text = cDesc.ToString.Trim
                                        rDetail.Cells(iCount, 3).Text = Format(DBFOpen.GetDoubleData(TTransTable, "Total"), "$###,###,##0.00")
                                        rDetail.Cells(iCount, 5).Text = Format(nTotal, "$###,###,##0.00")
                                        rDetail.Cells(iCount, 4).Style.FontSize = 9
                                        iCount = iCount + 1
                                    End If
                                    ' Y rows are credit notes. They add Total to the balance and
                                    ' the tax sums in the same way. Rows of any other type are not
                                    ' printed and leave the balance unchanged.
                                    If DBFOpen.GetStrData(TTransTable, "TransType").ToString = "Y" Then
                                        nTotal = nTotal + DBFOpen.GetDoubleData(TTransTable, "Total")
                                        nTot = nTot + DBFOpen.GetDoubleData(TTransTable, "Gst")
                                        nTot = Math.Round(nTot, 2)
                                        nGst = nGst + DBFOpen.GetDoubleData(TTransTable, "Pst")
                                        nGst = Math.Round(nGst, 2)
                                        nTax1 = nTax1 + DBFOpen.GetDoubleData(TTransTable, "OtherTax1")
                                        nTax1 = Math.Round(nTax1, 2)
                                        nTax2 = nTax2 + DBFOpen.GetDoubleData(TTransTable, "OtherTax2")
                                        nTax2 = Math.Round(nTax2, 2)
                                        rDetail.Cells(iCount, 0).Text = Format(TTransTable.Get("TransDate").Value, "MMM dd, yyyy")
                                        rDetail.Rows(iCount).Style.TextColor = Color.Blue
                                        rDetail.Cells(iCount, 1).Text = "CREDIT NOTE - Invoice #: " & DBFOpen.GetInt64Data(TTransTable, "Invoice")
                                        rDetail.Cells(iCount, 2).Text = cDesc.ToString.Trim
                                        ' Like payments, the credit-note amount is multiplied by
                                        ' -1 before formatting.
                                        rDetail.Cells(iCount, 4).Text = Format(DBFOpen.GetDoubleData(TTransTable, "Total") * -1.0, "($###,###,##0.00)")
                                        rDetail.Cells(iCount, 5).Text = Format(nTotal, "$###,###,##0.00")
                                        rDetail.Cells(iCount, 4).Style.FontSize = 9
                                        iCount = iCount + 1
                                    End If
                                End If
                            End If
                            TTransTable.Next()
                        Loop
                    Else
                        ' A group whose invoice is missing from the invoice table is still
                        ' consumed row by row, so the outer loop resumes at the next invoice's
                        ' first row.
                        nCurrInv = DBFOpen.GetInt64Data(TTransTable, "Invoice")
                        Do While DBFOpen.GetStrData(TTransTable, "Cust_Id").ToString.Trim = cCust.ToString.Trim And Not TTransTable.EndOfTable And DBFOpen.GetInt64Data(TTransTable, "Invoice") = nCurrInv
                            TTransTable.Next()
                        Loop
                    End If
                Else
                    ' Same skip for bad-debt groups. Without it, the outer loop would test the
                    ' same row again on every pass.
                    nCurrInv = DBFOpen.GetInt64Data(TTransTable, "Invoice")
                    Do While DBFOpen.GetStrData(TTransTable, "Cust_Id").ToString.Trim = cCust.ToString.Trim And Not TTransTable.EndOfTable And DBFOpen.GetInt64Data(TTransTable, "Invoice") = nCurrInv
                        TTransTable.Next()
                    Loop
                End If
            End While
        End If
        Dim iCnt As Integer = 0
        iCnt = iCount
        ' Pads the table with blank rows so the tax summary never sits above row 21. Example: with
        ' iCount at 5, the loop blanks rows 5 to 20 and leaves iCount at 21. With iCount at 20 or
        ' more, nothing is added.
        If iCnt < 20 Then
            For iCnt = iCnt To 20
                rDetail.Cells(iCount, 1).Text = " "
                iCount = iCount + 1
            Next
        End If

        '******************************************************************************************************
        'Print out tax information
        '******************************************************************************************************
        rDetail.Cells(iCount, 0).SpanCols = 6
        ' Row iCount is a blank spacer spanning all six columns, and the tax summary goes on the
        ' next row.
        iCount = iCount + 1
        ' The GST label comes from SysFunc.GetTaxText for the To date, which is parsed from the
        ' control's text by CDate. The GST sum is always shown, while the PST and the two other
        ' taxes appear only when their sum is above zero, labelled with the shared tax-text
        ' values.
        cDetail = SysFunc.GetTaxText("GST", CDate(C1DToDate.Text).Date).ToString.Trim & " Included: " & Format(nTot, "$###,###,##0.00")
        If nGst > 0 Then
            cDetail = cDetail.ToString & "     " & iPstText.ToString.Trim & " Included: " & Format(nGst, "$###,###,##0.00")
        End If
        If nTax1 > 0 Then
            cDetail = cDetail.ToString & "       " & iOtherTax1Text.ToString.Trim & " Included: " & Format(nTax1, "$###,###,##0.00")
        End If
        If nTax2 > 0 Then
            cDetail = cDetail.ToString & "     " & iOtherTax2Text.ToString.Trim & " Included: " & Format(nTax2, "$###,###,##0.00")
        End If
        rDetail.Cells(iCount, 0).SpanCols = 6
        rDetail.Cells(iCount, 0).Style.TextAlignHorz = AlignHorzEnum.Left
        rDetail.Cells(iCount, 0).Text = cDetail.ToString
        rDetail.Rows(iCount).Style.TextColor = Color.Blue
        rDetail.Rows(iCount).Style.FontBold = True
        rDetail.Rows(iCount).Style.FontSize = 11

        '******************************************************************************************************
        'Print out balance
        '******************************************************************************************************
        iCount = iCount + 1
        ' The final row puts BALANCE DUE across the first five columns and the closing running
        ' balance in column 5, which is the same figure as the last balance shown in the table.
        rDetail.Cells(iCount, 0).SpanCols = 5
        rDetail.Cells(iCount, 0).Style.TextAlignHorz = AlignHorzEnum.Right
        rDetail.Cells(iCount, 0).Text = "BALANCE DUE: "
        rDetail.Cells(iCount, 5).Style.TextAlignHorz = AlignHorzEnum.Right
        rDetail.Cells(iCount, 5).Text = Format(nTotal, "$###,###,##0.00")
        rDetail.Rows(iCount).Style.TextColor = Color.Blue
        rDetail.Rows(iCount).Style.FontBold = True
        iCount = iCount + 1
        iCount = 0 : nTot = 0.0 : nGst = 0.0 : iCnt = 0
        lFound = False : nTotal = 0.0 : cDesc = Nothing
        cDetail = Nothing : lQual = False : dFromDate = #12:00:00 AM#
        dToDate = #12:00:00 AM# : nTax1 = 0.0 : nTax2 = 0.0 : nCurrInv = 0
        FillPayDetail = rDetail
    End Function

    ''' <summary>
    ''' Builds the page header and assigns it to Pdoc.PageLayout on every call, replacing the
    ''' previous header. The header holds the logo, the business name and contact lines from
    ''' TSysValueTable, and, in row 5, the statement title block with the customer address and
    ''' statement date. The address comes from TCustomerTable's current record, so the cursor must
    ''' be on the customer being printed.
    ''' </summary>
    Private Sub MakeHeader()
        Dim cPath As String
        '******************************************************************************************************
        'Set up the Report
        '******************************************************************************************************
        Dim StatementTbl As RenderTable
        Dim oImage As RenderImage
        StatementTbl = New RenderTable(Pdoc)
        Pdoc.PageLayout.PageHeader = StatementTbl
        StatementTbl.Style.Borders.Bottom = LineDef.Default
        StatementTbl.Style.Spacing.Bottom = ".5mm"
        StatementTbl.Cols(0).SizingMode = TableSizingModeEnum.Fixed
        StatementTbl.Cols(2).SizingMode = TableSizingModeEnum.Fixed
        StatementTbl.Cols(3).SizingMode = TableSizingModeEnum.Fixed
        StatementTbl.Cols(1).Style.TextAlignHorz = AlignHorzEnum.Center
        StatementTbl.Cols(2).Style.TextAlignHorz = AlignHorzEnum.Right
        StatementTbl.Style.MeasureTrailingSpaces = True
        cPath = SysFunc.ReturnUserDataPath.ToString
        '******************************************************************************************************
        'Add the image
        '******************************************************************************************************
        oImage = New RenderImage()
        ' Image.FromFile throws if Logo.Bmp is not in the user data path. The file is read on
        ' every header build and released once copied.
        Using imgLogo As Image = System.Drawing.Image.FromFile(cPath.ToString & "Logo.Bmp")
            oImage.Image = New Bitmap(imgLogo)
        End Using
        oImage.Height = "2.25cm"

        '******************************************************************************************************
        'Table Header
        '******************************************************************************************************

        StatementTbl.RowGroups(0, 2).Header = TableHeaderEnum.Page
        ' The logo fills cell (0,0) and spans four rows. The business name goes in the centred
        ' column 1 in red, 18 point and underlined.
        StatementTbl.Cells(0, 0).RenderObject = oImage
        StatementTbl.Cells(0, 0).SpanRows = 4
        StatementTbl.Cells(0, 1).Text = DBFOpen.GetStrData(TSysValueTable, "Company").ToString.Trim
        StatementTbl.Cells(0, 1).Style.TextColor = Color.Red
        StatementTbl.Cells(0, 1).Style.FontSize = 18
        StatementTbl.Cells(0, 1).Style.FontUnderline = True
        'Handle address 2
        Dim cPhone, cAddr1, cCity, cEmail As String : cPhone = "" : cAddr1 = "" : cCity = "" : cEmail = ""

        ' The address line joins Addr1, then Addr2 if present, then the city, province and postal
        ' code from SysFunc.CityProv, with three spaces between parts. Blank parts are left out,
        ' so no run of extra spaces appears where a part is missing.
        cAddr1 = DBFOpen.GetStrData(TSysValueTable, "Addr1").ToString.Trim
        If DBFOpen.GetStrData(TSysValueTable, "Addr2").ToString.Trim.Length > 0 Then
            cAddr1 = cAddr1.ToString & "   " & DBFOpen.GetStrData(TSysValueTable, "Addr2").ToString.Trim
        End If

        cCity = SysFunc.CityProv(DBFOpen.GetStrData(TSysValueTable, "City").ToString.Trim, DBFOpen.GetStrData(TSysValueTable, "Province").ToString.Trim, DBFOpen.GetStrData(TSysValueTable, "PostalCode").ToString.Trim)
        If cCity.ToString.Trim.Length > 0 Then
            cAddr1 = cAddr1.ToString.Trim & "   " & cCity.ToString.Trim
        End If

        ' The phone line always carries the Telephone label and adds the fax number only when one
        ' is on file. The e-mail line joins the e-mail address and web site and is trimmed, so it
        ' is empty when neither exists.
        cPhone = "Telephone " & SysFunc.ReturnPhoneFormat(DBFOpen.GetStrData(TSysValueTable, "Phone").ToString)
        If DBFOpen.GetStrData(TSysValueTable, "Fax").ToString.Trim.Length > 0 Then
            cPhone = cPhone.ToString & "   FAX  " & SysFunc.ReturnPhoneFormat(DBFOpen.GetStrData(TSysValueTable, "Fax").ToString)
        End If

        If DBFOpen.GetStrData(TSysValueTable, "EMail").ToString.Trim.Length > 0 Then
            cEmail = DBFOpen.GetStrData(TSysValueTable, "EMail").ToString.Trim
        End If
        If DBFOpen.GetStrData(TSysValueTable, "WebSite").ToString.Trim.Length > 0 Then
            cEmail = cEmail.ToString & "  " & DBFOpen.GetStrData(TSysValueTable, "WebSite").ToString.Trim
        End If
        cEmail = cEmail.ToString.Trim
        StatementTbl.Cells(1, 1).Style.FontSize = 8
        ' The three contact lines share one cell, separated by CR/LF, in 8 point italic. The cell
        ' spans four rows and is centred vertically beside the logo.
        StatementTbl.Cells(1, 1).Text = cAddr1.ToString & vbCrLf & cPhone.ToString & vbCrLf & cEmail.ToString
        StatementTbl.Cells(1, 1).SpanRows = 4
        StatementTbl.Cells(1, 1).Style.FontItalic = True
        StatementTbl.Cells(1, 1).Style.TextAlignVert = AlignVertEnum.Center
        '******************************************************************************************************
        'Put Spaces here to correct invoice wrap around at right margin
        '******************************************************************************************************
        StatementTbl.Cells(1, 2).Text = "                   "
        StatementTbl.Cells(2, 2).Text = "                   "
        StatementTbl.Cells(3, 2).Text = "                   "
        StatementTbl.Cols(2).Style.FontBold = True
        StatementTbl.Cols(3).Style.FontBold = True
        StatementTbl.Cells(4, 2).Text = " "

        '******************************************************************************************************
        'Call Routine to make up top part of render table
        '******************************************************************************************************
        Dim rTop As New RenderTable(Pdoc)
        ' The statement title block goes in row 5 and spans the first three columns, so it sits
        ' under the logo and contact block on every page.
        rTop = MakeSubHeader(rTop)
        StatementTbl.Cells(5, 0).SpanCols = 3
        StatementTbl.Cells(5, 0).RenderObject = rTop
        StatementTbl = Nothing
        oImage = Nothing : cPhone = Nothing : cAddr1 = Nothing : cCity = Nothing
        cEmail = Nothing : rTop = Nothing : cPath = Nothing

    End Sub
    Private Function MakeSubHeader(ByVal rTop As RenderTable) As RenderTable
        '******************************************************************************************************
        'Make up the top of the form here
        '******************************************************************************************************
        rTop.PageNumberingChange = New PageNumberingChange(PageNumberingChangeModeEnum.Set, 1)
        ' Row 0 is a grey, bordered title bar spanning both columns. PageNumberingChange asks the
        ' C1 engine to set the page number to 1 where this table is rendered, which affects the
        ' [PageNo] tag in the footer.
        rTop.Rows(0).Style.TextAlignHorz = AlignHorzEnum.Center
        rTop.Rows(0).CellStyle.Padding.All = "1mm"
        rTop.RowGroups(0, 2).Header = TableHeaderEnum.Page
        rTop.Rows(0).Style.Borders.Top = LineDef.Default
        rTop.Rows(0).Style.Borders.Bottom = LineDef.Default
        rTop.Rows(0).Style.Borders.Right = LineDef.Default
        rTop.Rows(0).Style.Borders.Left = LineDef.Default
        rTop.Cells(0, 1).Style.Borders.Left = LineDef.Default
        rTop.Rows(0).Style.BackColor = Color.LightGray
        rTop.Cells(0, 0).SpanCols = 2

        '******************************************************************************************************
        'Print out Statement Header
        '******************************************************************************************************
        rTop.Cells(0, 0).Text = "STATEMENT OF ACCOUNT"
        rTop.Rows(0).Style.FontBold = True
        rTop.Rows(0).Style.FontSize = 14
        rTop.Rows(0).Style.TextColor = Color.Red
        '******************************************************************************************************
        'Right part of page, Lower Right part of page, break the table up in two separate render tables
        'and fold in the information.
        '******************************************************************************************************
        Dim rCust, vInfo As New RenderTable(Pdoc)
        ' Two separate tables are created here, one for each column. The customer address goes in
        ' the left cell of row 1 and the statement date in the right cell.
        rCust = FillCustInfo(rCust)
        vInfo = FillStateInfo(vInfo)
        rTop.Cells(1, 0).RenderObject = rCust
        rTop.Cells(1, 1).RenderObject = vInfo
        vInfo = Nothing : rCust = Nothing
        '******************************************************************************************************
        'Finished set up the top part of form
        '******************************************************************************************************
        MakeSubHeader = rTop
    End Function
    ''' <summary>
    ''' Builds the page footer and assigns it to Pdoc.PageLayout on every call. The GST registration
    ''' number appears only when the shared GST label is non-blank, and it uses the same GetTaxText
    ''' label for the To date as the tax summary. [PageNo] and [PageCount] are C1 tags that are
    ''' replaced with numbers when the document is generated.
    ''' </summary>
    Private Sub MakeFooter()
        '******************************************************************************************************
        'Set up the Report
        '******************************************************************************************************
        Dim FooterTbl As RenderTable
        FooterTbl = New RenderTable(Pdoc)
        Pdoc.PageLayout.PageFooter = FooterTbl
        If iGstText.ToString.Trim.Length > 0 Then
            FooterTbl.Cells(0, 0).Style.TextAlignHorz = AlignHorzEnum.Left
            FooterTbl.Cells(0, 0).Text = SysFunc.GetTaxText("GST", CDate(C1DToDate.Text).Date).ToString.Trim & " #: " & DBFOpen.GetStrData(TSysValueTable, "GstNo").ToString.Trim
            FooterTbl.Cells(0, 0).Style.FontBold = True
            FooterTbl.Cells(0, 0).Style.FontSize = 10
        End If
        '******************************************************************************************************
        'Print out footer
        '******************************************************************************************************
        FooterTbl.Cells(0, 1).Text = "Thank you for your business!"
        FooterTbl.Cells(0, 1).Style.TextAlignHorz = AlignHorzEnum.Right
        FooterTbl.Cells(0, 1).Style.FontBold = True
        FooterTbl.Cells(0, 1).Style.FontItalic = True
        FooterTbl.Cells(0, 1).Style.FontSize = 10

        FooterTbl.Cells(0, 2).Text = "Page: [PageNo] of [PageCount]"
        FooterTbl.Cells(0, 2).Style.TextAlignHorz = AlignHorzEnum.Right
        FooterTbl.Cells(0, 2).Style.FontBold = True
        FooterTbl.Cells(0, 2).Style.FontSize = 10

        FooterTbl = Nothing
    End Sub

    ''' <summary>
    ''' Builds the address block from TCustomerTable's current record. Lines are packed upward so a
    ''' missing Comp2 or Addr2 leaves no gap, and the city line is used only when it is longer than
    ''' one character. Index 0 of CustInfo is never used.
    ''' </summary>
    Private Function FillCustInfo(ByVal rCust As RenderTable) As RenderTable
        Dim CustInfo(6) As String
        Dim cTemp As String = "" : Dim iCount As Integer = 1
        '******************************************************************************************************
        'Blank out the customer address fields
        '******************************************************************************************************
        For iCount = 1 To 6
            ' Slots 1 to 6 start as a single space so that the reads below never meet Nothing.
            ' Trim then turns unused slots into empty text.
            CustInfo(iCount) = " "
        Next
        '******************************************************************************************************
        'Fill in the Addressee ( Customer Information )
        '******************************************************************************************************
        iCount = 1
        CustInfo(iCount) = DBFOpen.GetStrData(TCustomerTable, "Company").ToString.Trim
        iCount = iCount + 1
        If DBFOpen.GetStrData(TCustomerTable, "Comp2").ToString.Trim.Length > 0 Then
            CustInfo(iCount) = DBFOpen.GetStrData(TCustomerTable, "Comp2").ToString.Trim
            iCount = iCount + 1
        End If
        CustInfo(iCount) = DBFOpen.GetStrData(TCustomerTable, "Addr1").ToString.Trim
        iCount = iCount + 1
        If DBFOpen.GetStrData(TCustomerTable, "Addr2").ToString.Trim.Length > 0 Then
            CustInfo(iCount) = DBFOpen.GetStrData(TCustomerTable, "Addr2").ToString.Trim
            iCount = iCount + 1
        End If

        cTemp = SysFunc.CityProv(DBFOpen.GetStrData(TCustomerTable, "City").ToString, DBFOpen.GetStrData(TCustomerTable, "Province").ToString, DBFOpen.GetStrData(TCustomerTable, "PostalCode").ToString)
        If cTemp.ToString.Trim.Length > 1 Then
            CustInfo(iCount) = cTemp.ToString.Trim
            iCount = iCount + 1
        End If
        ' Rows 0 and 1 form a page header group. Row 0 is a blank spacer and the company name is
        ' in row 1.
        rCust.RowGroups(0, 2).Header = TableHeaderEnum.Page
        Dim iRow As Integer = 1
        rCust.Cells(0, 0).Text = " "
        ' Rows 1 to 4 are always written, and rows 5 and 6 only when filled. The remaining rows up
        ' to 6 are then padded. Example: with no Comp2 and no Addr2, rows 1 to 3 hold company,
        ' street and city, row 4 is blank, and rows 5 and 6 are padded, so the block always has
        ' seven rows.
        rCust.Cells(iRow, 0).Text = CustInfo(1).ToString.Trim
        iRow = iRow + 1
        rCust.Cells(iRow, 0).Text = CustInfo(2).ToString.Trim
        iRow = iRow + 1
        rCust.Cells(iRow, 0).Text = CustInfo(3).ToString.Trim
        iRow = iRow + 1
        rCust.Cells(iRow, 0).Text = CustInfo(4).ToString.Trim
        iRow = iRow + 1
        If CustInfo(5).ToString.Trim.Length > 0 Then
            rCust.Cells(iRow, 0).Text = CustInfo(5).ToString.Trim
            iRow = iRow + 1
        End If
        If CustInfo(6).ToString.Trim.Length > 0 Then
            rCust.Cells(iRow, 0).Text = CustInfo(6).ToString.Trim
            iRow = iRow + 1
        End If
        If iRow <= 6 Then
            For iRow = iRow To 6
                rCust.Cells(iRow, 0).Text = "  "
            Next
        End If
        rCust.Style.FontBold = True
        CustInfo = Nothing : iCount = 0 : cTemp = Nothing : iRow = 0
        FillCustInfo = rCust
    End Function
    ''' <summary>
    ''' Builds the right-hand block. Row 1 shows the To date as the statement date, and rows 2 to 6
    ''' are padded so the block has the same seven rows as the customer address beside it.
    ''' </summary>
    Private Function FillStateInfo(ByVal vInfo As RenderTable) As RenderTable
        vInfo.Cols(0).SizingMode = TableSizingModeEnum.Fixed
        vInfo.Cols(0).CellStyle.Padding.Left = "1mm"
        vInfo.Cols(1).CellStyle.Padding.Left = "2mm"
        vInfo.Cols(0).Style.TextAlignHorz = AlignHorzEnum.Right
        vInfo.Cols(1).Style.TextAlignHorz = AlignHorzEnum.Left
        vInfo.Cols(0).Style.FontBold = True
        vInfo.Cols(1).Style.FontBold = True

        vInfo.Cells(0, 0).Text = " "
        vInfo.Cells(1, 0).Text = "Statement Date: "
        vInfo.Cells(1, 1).Text = Format(C1DToDate.Value, "MMM dd, yyyy")
        vInfo.Rows(1).Style.FontSize = 12
        Dim nRow As Integer = 2
        If nRow <= 6 Then
            For nRow = nRow To 6
                vInfo.Cells(nRow, 0).Text = "  "
            Next
        End If

        vInfo.Style.FontBold = True
        vInfo.Style.FontSize = 10
        nRow = 0
        FillStateInfo = vInfo
    End Function
End Class
