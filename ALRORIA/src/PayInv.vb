''' <summary>
''' Records a customer payment and spreads it over that customer's outstanding invoices. Picking a
''' customer by code, name or phone positions the shared customer table, then PostCust, LoadDeposit
''' and QuickTot fill the header fields, the available deposit and the outstanding total. Distribute
''' calls LoadData, which rebuilds the in-memory INVBAL table bound to the grid and switches the
''' form from entry mode to distribution mode. Pay One, Pay All, grid double-click and direct edits
''' of the APPLY column move money between nToApply and nApplied. Post writes a cash row, one
''' payment transaction per applied invoice, consumes open deposit records, can turn an overpayment
''' into a new deposit, and then returns the form to entry mode. Every lookup moves the cursors of
''' the shared SysVar tables, so each read of a current row must come straight after the Find that
''' positioned it.
''' </summary>
Public Class PayInv
    ''' <summary>
    ''' Customer key used in every Find and in the loop tests against stored Cust_Id values. Load
    ''' and txtSchCustCode_Validating pass it through FillInSpace with width 20 before use. The name
    ''' and phone handlers copy Cust_Id straight from the customer row.
    ''' </summary>
    Private cCustCode As String
    ''' <summary>
    ''' Running sum of the APPLY column. After each grid action nApplied plus nToApply equals amount
    ''' plus deposit, and both are rounded to cents.
    ''' </summary>
    Private nApplied As Double
    ''' <summary>
    ''' Holds the single INVBAL table. CreateInvTable builds it once in Load, it is cleared rather
    ''' than rebuilt between customers, and FormClosing disposes it.
    ''' </summary>
    Private dsInv As DataSet
    ''' <summary>
    ''' Part of amount plus deposit not yet placed on an invoice. Negative APPLY values on credit
    ''' rows make it grow.
    ''' </summary>
    Private nToApply As Double

    ''' <summary>
    ''' cCst may be empty, in which case Load searches for no customer. It must not be Nothing,
    ''' because the constructor calls ToString on it.
    ''' </summary>
    Public Sub New(ByVal cCst As String)
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call	
        cCustCode = cCst.ToString()
    End Sub

#Region " Private Sub Declaration "

#Region " Look up Screen routines "


#Region " Look up Customer code "
    ' ****************************************************************************
    ' * Look up Customer Code
    ' ****************************************************************************
    Private Sub LookCustomer()
        ' The dialog's choice is read back from the shared iStrData after OK, so it is reset first
        ' to stop an earlier lookup's value being used.
        SysVar.iStrData = " "
        Dim dTempl As New LookCust(CStr(txtSchCustCode.Text.ToString()), "CUSTID")
        If dTempl.ShowDialog() = Windows.Forms.DialogResult.OK Then
            txtSchCustCode.Text = SysVar.iStrData.ToString().Trim()
        End If
        ' Disposed on every path, whatever result the dialog returned.
        dTempl.Dispose()
    End Sub
    ' ****************************************************************************
    ' * Look up Customer Phone
    ' ****************************************************************************
    Private Sub LookCustPhone()
        SysVar.iStrData = " "
        ' The phone mask value is passed as the starting search text. On OK the chosen value
        ' replaces it.
        Dim dTempl As New LookCust(tdbPhone.Value.ToString(), "PHONE")
        If dTempl.ShowDialog() = Windows.Forms.DialogResult.OK Then

            tdbPhone.Value = SysVar.iStrData.ToString().Trim()
        End If
        dTempl.Dispose()
    End Sub

#End Region
#Region " Look up Customer Company Name "
    ' ****************************************************************************
    ' * Look up Customer Name
    ' ****************************************************************************
    Private Sub LookCustName()
        SysVar.iStrData = " "
        ' Same shared-variable handshake as the code lookup, with the typed company name as the
        ' starting text.
        Dim dTempl As New LookCust(txtCustName.Text.ToString(), "NAME")
        If dTempl.ShowDialog() = Windows.Forms.DialogResult.OK Then
            txtCustName.Text = SysVar.iStrData.ToString().Trim()
        End If
        dTempl.Dispose()
    End Sub
#End Region
#End Region

#End Region
#Region " Private Sub - Customer "
    ' *************************************************************************************
    ' * Place Customer From File 
    ' *************************************************************************************
    Private Sub PostCust()
        ' Reads the current customer row. The caller must have positioned TCustomerTable with a
        ' successful Find just before, or another customer's data is shown.
        txtSchCustCode.Text = DBFOpen.GetStrData(SysVar.TCustomerTable, "Cust_Id").ToString().Trim()
        tdbPhone.Value = DBFOpen.GetStrData(SysVar.TCustomerTable, "Phone").ToString().Trim()
        txtCustName.Text = DBFOpen.GetStrData(SysVar.TCustomerTable, "Company").ToString().Trim()
        ' Paid-by defaults to the company name and can then be overwritten by the user.
        txtPaidBy.Text = DBFOpen.GetStrData(SysVar.TCustomerTable, "Company").ToString().Trim()
        ' Shows amount plus deposit. For example, 100 and 25.5 display as $125.50.
        lblTot.Text = "Total Payment including Deposit: " & Format(C1NAmount.Value + C1NDep.Value, "$###,###,##0.00")
    End Sub
#End Region
#Region " Form Events "
    ' ****************************************************************************************
    ' Form UnLoad()
    ' ****************************************************************************************
    Private Sub PayInv_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' Runs when the form closes. dsInv exists only because Load called CreateInvTable, so the
        ' Dispose relies on Load having run.
        cCustCode = Nothing
        nApplied = 0
        nToApply = 0
        dsInv.Dispose()
        GC.Collect()
    End Sub
    ' ****************************************************************************
    ' * KeyDown - Event Override *
    ' ****************************************************************************
    Private Sub PayInv_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        ' Enter is swallowed and replaced by a Tab keystroke, so Enter moves focus to the next
        ' control instead of triggering a default button.
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SendKeys.Send("{Tab}")
        End If
    End Sub

    ' ****************************************************************************
    ' Form Load Event
    ' ****************************************************************************
    Private Sub PayInv_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        SysVar.iDispArList = True
        nApplied = 0
        nToApply = 0
        ' Moves to the first row only when the table has rows. This leaves the customer table at a
        ' known position before any lookup.
        If SysVar.TCustomerTable.RowCount > 0 Then
            SysVar.TCustomerTable.First()
        End If
        ToolTip.SetToolTip(txtSchCustCode, "Enter Customer Code Payment from. Press F5 or Double Click to Browse Customer File")
        ToolTip.SetToolTip(txtCustName, "Enter Customer Name Payment from. Press F5 or Double Click to Browse Customer File")
        ToolTip.SetToolTip(txtPaidBy, "Enter Name payment received from")
        ToolTip.SetToolTip(tdbPhone, "Enter Customer Telephone Number. Press F5 or Double Click to Browse Customer File")
        ToolTip.SetToolTip(CmbPayType, "Select Type of Payment received")
        ToolTip.SetToolTip(txtNotes, "Enter comments regarding this payment")
        ToolTip.SetToolTip(C1DChequeDate, "Enter Date on the Cheque")
        ToolTip.SetToolTip(txtCheqNo, "Enter Cheque or Payment reference #")
        ToolTip.SetToolTip(C1NDep, "Amount of Pre-Payment/Deposit to Include in this receipt")
        ToolTip.SetToolTip(C1DTransDate, "Enter Date of Transaction / Payment Date")
        ToolTip.SetToolTip(C1NAmount, "Enter Payment Amount")
        ToolTip.SetToolTip(ChkBadDebt, "Check - to include outstanding Bad Debt Invoices in the Outstanding List")
        ToolTip.SetToolTip(C1CCardList, "Select Card Number from List")
        ToolTip.SetToolTip(txtCCNumber, "Enter Credit Card Number")
        ToolTip.SetToolTip(CmbMonth, "Select Card Expiry Month")
        ToolTip.SetToolTip(CmbYear, "Select Card Expiry Year")
        ToolTip.SetToolTip(btnCard, "Add Card Number to Customer Card List")
        ToolTip.SetToolTip(btnPayOne, "Apply Payment / Remove Payment on Selected outstanding Invoice")
        ToolTip.SetToolTip(btnPayAll, "Distribute Payment to all outstanding Balances from the oldest")
        ToolTip.SetToolTip(btnCancel, "Cancel this Customer Payment and restart a new one")
        ToolTip.SetToolTip(btnPost, "Save and Post Payment entered")
        ToolTip.SetToolTip(btnDistribute, "Distribute Receipt ($$) on outstanding Invoices")
        ToolTip.SetToolTip(BtnExit, "Close and Exit Receipts screen")
        ToolTip.SetToolTip(DbGPay, "Outstanding Balances.  Enter Partial payment manually in Apply Column. Press Enter to Apply Payment.")
        ' Fills the expiry-year list with 50 entries. nCount starts at 2000, giving 2000 through
        ' 2049. Str puts a leading space before positive numbers, hence the Trim. The card-list
        ' handler matches these exact four-digit strings.
        Dim nCount As Integer = 2000
        Dim iCounter As Integer = 1
        For iCounter = 1 To 50
            CmbYear.Items.Add(Str(nCount).ToString().Trim())
            nCount += 1
        Next
        ' Loop counters are reset here; nothing after this point reads them.
        nCount = 0
        iCounter = 0
        txtSchCustCode.Clear()
        txtCheqNo.Clear()
        txtSchCustCode.CharacterCasing = CharacterCasing.Upper
        txtCheqNo.CharacterCasing = CharacterCasing.Upper
        C1NAmount.Value = 0
        C1NDep.Value = 0
        C1NDepInc.Value = 0
        C1DChequeDate.Value = Date.Now.Date
        C1DTransDate.Value = SysVar.dPostDate.Date
        ' The mask has 14 positions. This matches the width that the phone handlers pass to
        ' FillInSpace before searching.
        tdbPhone.MaxLength = 14
        tdbPhone.EditMask = "(999) 999-9999"
        tdbPhone.MaskInfo.SaveLiterals = False
        tdbPhone.Value = SysFunc.RetClientDefault("PHONE")
        ' Entry mode: customer and amount fields are on, while the grid, Post, Cancel and Pay
        ' buttons are off.
        EnableDisAble(True)
        ' Card controls are switched off again after EnableDisAble turned them on.
        ' CmbPayType_Validating enables them only for pay types that require a number.
        C1CCardList.Enabled = False
        CmbMonth.Enabled = False
        CmbYear.Enabled = False
        btnCard.Enabled = False
        ' LoadPayType assumes the combo is empty, because it selects by the position it counted.
        LoadPayType(CmbPayType)
        ' Must run before anything touches dsInv. LoadData, Cancel, Post and FormClosing all use
        ' it.
        CreateInvTable()
        ' A customer passed to the constructor is preloaded. Only a successful Find fills the
        ' header, deposit and outstanding total. Otherwise just the code text is shown.
        If cCustCode.ToString().Trim().Length > 0 Then
            cCustCode = SysFunc.FillInSpace(cCustCode.ToString(), 20)
            txtSchCustCode.Text = cCustCode.ToString().Trim()
            If SysVar.TCustomerTable.Find("CUST_ID:" & SysFunc.PrepareStr(cCustCode.ToString()), "CUSTOMER_CUSTID", False, False) = True Then
                PostCust()
                LoadDeposit()
                QuickTot()
                CmbPayType.Focus()
            End If
        End If
        Cursor.Current = Cursors.Default
    End Sub
    ''' <summary>
    ''' Shared so other forms can fill a combo the same way. It walks the PAYTYPE index in order and
    ''' adds each type untrimmed. It remembers the position of a type whose trimmed, upper-cased
    ''' name is CHEQUE; if several match, the last one wins. For example, CASH, CHEQUE, VISA gives
    ''' position 1, so item 1 is selected. When no type matches, a 20-space blank item is appended
    ''' and nothing is selected.
    ''' </summary>
    Friend Shared Sub LoadPayType(ByVal CmbPayType As ComboBox)
        Dim nTypeFnd As Long = -1
        Dim nCount As Long = 0
        SysVar.TPayTypeTable.ActiveIndex = "PAYTYPE_PAYTYPE"
        SysVar.TPayTypeTable.First()
        Do Until SysVar.TPayTypeTable.EndOfTable = True
            If DBFOpen.GetStrData(SysVar.TPayTypeTable, "PayType").ToString().Trim().ToUpper() = "CHEQUE" Then
                nTypeFnd = nCount
            End If
            CmbPayType.Items.Add(DBFOpen.GetStrData(SysVar.TPayTypeTable, "PayType").ToString())
            nCount += 1
            SysVar.TPayTypeTable.Next()
        Loop
        If nTypeFnd >= 0 Then
            CmbPayType.SelectedIndex = CInt(nTypeFnd)
        Else
            CmbPayType.Items.Add(Space(20))
        End If
        nTypeFnd = 0
        nCount = 0
    End Sub
    ''' <summary>
    ''' Column order matters: INVOICE 0, INVDATE 1, TOTAL 2, OUTSTAND 3, APPLY 4. The grid code
    ''' addresses cells by these indexes, with 3 for the outstanding amount and 4 for the amount
    ''' applied. INVOICE is read-only so only the other columns can be edited.
    ''' </summary>
    Private Sub CreateInvTable()
        Dim dt As New DataTable("INVBAL")
        Dim dc As New DataColumn()
        dc.DataType = System.Type.GetType("System.Int64")
        dc.ColumnName = "INVOICE"
        dc.ReadOnly = True
        dc.Unique = False
        dt.Columns.Add(dc)
        dc = New DataColumn()
        dc.DataType = System.Type.GetType("System.DateTime")
        dc.ColumnName = "INVDATE"
        dc.ReadOnly = False
        dc.Unique = False
        dt.Columns.Add(dc)
        dc = New DataColumn()
        dc.DataType = System.Type.GetType("System.Double")
        dc.ColumnName = "TOTAL"
        dc.ReadOnly = False
        dc.Unique = False
        dt.Columns.Add(dc)
        dc = New DataColumn()
        dc.DataType = System.Type.GetType("System.Double")
        dc.ColumnName = "OUTSTAND"
        dc.ReadOnly = False
        dc.Unique = False
        dt.Columns.Add(dc)
        dc = New DataColumn()
        dc.DataType = System.Type.GetType("System.Double")
        dc.ColumnName = "APPLY"
        dc.ReadOnly = False
        dc.Unique = False
        dt.Columns.Add(dc)
        dsInv = New DataSet()
        dsInv.Tables.Add(dt)
        dc = Nothing
    End Sub
    ''' <summary>
    ''' Rebuilds INVBAL for cCustCode and returns True when at least one invoice has a nonzero
    ''' balance. It walks the TRANS_CUSTID index from the customer's first transaction and treats
    ''' each run of rows with the same Invoice as one invoice. The index must therefore keep an
    ''' invoice's rows together. When nothing is outstanding, it clears the amounts and labels and
    ''' returns False.
    ''' </summary>
    Private Function LoadData() As Boolean
        Dim bRet As Boolean = False
        Dim nOwe As Double
        Dim nFound As Double
        Dim nTotal As Double
        Dim dDate As Date
        Dim nInvoice As Long
        ' Transaction types counted toward the balance. The test is InStr with text comparison, so
        ' case is ignored. Payments posted by btnPost use type P with a negative Total, which
        ' lowers the sum.
        Dim cTrans As String = "IPXY"
        Dim dr As DataRow
        Dim bIncData As Boolean = False
        nApplied = 0
        nToApply = 0
        Dim nRecCount As Long = 0
        Dim [cStr] As String = SysFunc.CheckCents(Str(nApplied).ToString())
        ' Drops the previous customer's rows. The table and its binding are reused.
        dsInv.Clear()
        SysVar.TTransTable.ActiveIndex = "TRANS_CUSTID"
        If SysVar.TTransTable.Find("CUST_ID:" & SysFunc.PrepareStr(cCustCode.ToString()), "TRANS_CUSTID", True, False) = True Then
            Do While DBFOpen.GetStrData(SysVar.TTransTable, "Cust_Id").ToString() = cCustCode.ToString() And _
               SysVar.TTransTable.EndOfTable = False
                nOwe = 0
                nFound = 0
                dDate = Now.Date
                nInvoice = DBFOpen.GetInt64Data(SysVar.TTransTable, "Invoice")
                bIncData = True
                ' With the bad-debt box unchecked, invoices whose invoice record has BadDebt set
                ' are skipped. This Find moves only TInvoiceTable; the transaction cursor still
                ' drives the loop.
                If ChkBadDebt.Checked = False Then
                    If SysVar.TInvoiceTable.Find("INVOICE:" & nInvoice, "INVOICE_INVOICE", False, False) = True Then
                        If DBFOpen.GetBooleanData(SysVar.TInvoiceTable, "BadDebt") = True Then
                            bIncData = False
                        End If
                    End If
                End If
                If bIncData Then
                    Do While DBFOpen.GetStrData(SysVar.TTransTable, "Cust_Id").ToString() = cCustCode.ToString() And _
                     DBFOpen.GetInt64Data(SysVar.TTransTable, "Invoice") = nInvoice And _
                     SysVar.TTransTable.EndOfTable = False
                        If DBFOpen.GetStrData(SysVar.TTransTable, "TransType").ToString() = "I" Then
                            nFound = DBFOpen.GetDoubleData(SysVar.TTransTable, "Total")
                            dDate = SysVar.TTransTable.Get("TransDate").Value
                        End If
                        If InStr(cTrans.ToString(), DBFOpen.GetStrData(SysVar.TTransTable, "TransType").ToString(), CompareMethod.Text) > 0 Then
                            nOwe = nOwe + DBFOpen.GetDoubleData(SysVar.TTransTable, "Total")
                            nOwe = Math.Round(nOwe, 2)
                        End If
                        SysVar.TTransTable.Next()
                    Loop
                    ' nTotal is accumulated before the small-residue zeroing below, so the Total
                    ' Outstanding label still includes those cents.
                    nTotal = nTotal + nOwe
                    ' Residues are treated as settled. A balance above 0 up to 0.01, or from -0.1
                    ' up to below 0, becomes 0 and gets no grid row. A credit such as -0.50 is
                    ' kept as a negative row.
                    If nOwe > 0 And nOwe <= 0.01 Then
                        nOwe = 0
                    End If
                    If nOwe < 0 And nOwe >= -0.1 Then
                        nOwe = 0
                    End If
                    [cStr] = SysFunc.CheckCents(Str(nOwe).ToString())
                    If Not nOwe = 0 Then
                        dr = dsInv.Tables("INVBAL").NewRow
                        dr("INVOICE") = nInvoice
                        dr("INVDATE") = dDate
                        dr("TOTAL") = nFound
                        dr("OUTSTAND") = nOwe
                        dr("APPLY") = 0.0
                        dsInv.Tables("INVBAL").Rows.Add(dr)
                        nRecCount += 1
                    End If
                Else
                    ' Bad-debt invoice: its rows are stepped over without being summed.
                    Do While DBFOpen.GetStrData(SysVar.TTransTable, "Cust_Id").ToString() = cCustCode.ToString() And _
                        DBFOpen.GetInt64Data(SysVar.TTransTable, "Invoice") = nInvoice And _
                        SysVar.TTransTable.EndOfTable = False
                        SysVar.TTransTable.Next()
                    Loop
                End If
            Loop
        End If
        ' Caps the deposit at the total owed. For example, deposit 150 and outstanding 120 become
        ' 120.
        If C1NDep.Value > 0 Then
            If C1NDep.Value > nTotal Then
                C1NDep.Value = nTotal
            End If
        End If
        LblOwe.Text = "Total Outstanding: " & Format(nTotal, "$###,###,##0.00")
        lblApply.Text = Format(C1NAmount.Value + C1NDep.Value, "$###,###,##0.00")
        lblTot.Text = "Total Payment including Deposit: " & Format(C1NAmount.Value + C1NDep.Value, "$###,###,##0.00")
        ' Starts distribution with nothing applied and the full amount plus deposit left to place.
        nToApply = CDbl(C1NAmount.Value + C1NDep.Value)
        nApplied = 0
        lblApplied.Text = "$0.00"
        ' Binds the grid to INVBAL. Its column indexes follow CreateInvTable's order.
        DbGPay.SetDataBinding(dsInv, "INVBAL", True)
        DbGPay.Refresh()
        ' No rows: the amount is zeroed and False is returned. btnDistribute_Click then restores
        ' entry mode and clears the deposit fields.
        If nRecCount = 0 Then
            MsgBox("No Outstanding Invoices for Customer Selected", MsgBoxStyle.OkOnly, "Check for Outstanding Invoices")
            C1NAmount.Value = 0
            dsInv.Clear()
            DbGPay.Refresh()
            LblOwe.Text = "Total Outstanding: "
            lblApply.Text = "$0.00"
            lblTot.Text = "Total Payment including Deposit: "
            nToApply = 0
            nApplied = 0
            lblApplied.Text = "$0.00"
            CmbPayType.Focus()
        Else
            bRet = True
        End If
        ' Card controls stay disabled during distribution, whatever the pay type.
        C1CCardList.Enabled = False
        CmbMonth.Enabled = False
        CmbYear.Enabled = False
        btnCard.Enabled = False
        nOwe = 0
        nFound = 0
        nTotal = 0
        dDate = Nothing
        nInvoice = 0
        nRecCount = 0
        cTrans = Nothing
        dr = Nothing
        bIncData = False
        GC.Collect()
        Return bRet
    End Function
    ''' <summary>
    ''' Refreshes only the Total Outstanding label for the code typed in txtSchCustCode, padded to
    ''' 20 characters. It uses the same bad-debt and IPXY rules as LoadData but builds no rows and
    ''' zeroes no residues. The inner loop compares against cCustCode, so callers set cCustCode to
    ''' the same customer first.
    ''' </summary>
    Private Sub QuickTot()
        Dim nOwe As Double = 0
        Dim nInvoice As Long = 0
        Dim cTrans As String = "IPXY"
        Dim bIncData As Boolean = False
        Dim [cStr] As String = txtSchCustCode.Text.ToString().Trim().ToUpper()
        LblOwe.Text = "Total Outstanding: "
        If [cStr].ToString().Length > 0 Then
            If [cStr].ToString().Length < 20 Then
                [cStr] = SysFunc.FillInSpace([cStr].ToString(), 20)
            End If
            nOwe = 0
            SysVar.TTransTable.ActiveIndex = "TRANS_CUSTID"
            If SysVar.TTransTable.Find("CUST_ID:" & SysFunc.PrepareStr([cStr].ToString()), "TRANS_CUSTID", True, False) = True Then
                Do While DBFOpen.GetStrData(SysVar.TTransTable, "Cust_Id").ToString() = [cStr].ToString() And _
                   SysVar.TTransTable.EndOfTable = False
                    nInvoice = DBFOpen.GetInt64Data(SysVar.TTransTable, "Invoice")
                    bIncData = True
                    If ChkBadDebt.Checked = False Then
                        If SysVar.TInvoiceTable.Find("INVOICE:" & nInvoice, "INVOICE_INVOICE", False, False) = True Then
                            If DBFOpen.GetBooleanData(SysVar.TInvoiceTable, "BadDebt") = True Then
                                bIncData = False
                            End If
                        End If
                    End If
                    ' Included invoices are summed row by row until the invoice number changes.
                    If bIncData = True Then
                        Do While DBFOpen.GetStrData(SysVar.TTransTable, "Cust_Id").ToString() = cCustCode.ToString() And _
                        DBFOpen.GetInt64Data(SysVar.TTransTable, "Invoice") = nInvoice And _
                        SysVar.TTransTable.EndOfTable = False
                            If InStr(cTrans.ToString(), DBFOpen.GetStrData(SysVar.TTransTable, "TransType").ToString(), CompareMethod.Text) > 0 Then
                                nOwe = nOwe + DBFOpen.GetDoubleData(SysVar.TTransTable, "Total")
                                nOwe = Math.Round(nOwe, 2)
                            End If
                            SysVar.TTransTable.Next()
                        Loop
                    Else
                        SysVar.TTransTable.Next()
                    End If
                Loop
            End If
            ' The label is set only for a nonblank code. For a blank code it keeps the bare
            ' caption set above.
            LblOwe.Text = "Total Outstanding: " & Format(nOwe, "$###,###,##0.00")
        End If
        nOwe = 0
        nInvoice = 0
        cTrans = Nothing
        bIncData = False
        [cStr] = Nothing
    End Sub
    ''' <summary>
    ''' Sums Balance over every deposit row of cCustCode, including zero-balance ones. For example,
    ''' balances 50 and 25.25 give 75.25. C1NDepInc keeps this ceiling, while C1NDep starts at the
    ''' full value and may be lowered by the user.
    ''' </summary>
    Private Sub LoadDeposit()
        Dim nMoney As Double = 0
        SysVar.TDepositTable.ActiveIndex = "DEPOSIT_CUSTID"
        If SysVar.TDepositTable.Find("CUST_ID:" & SysFunc.PrepareStr(cCustCode.ToString()), "DEPOSIT_CUSTID", True, False) = True Then
            Do While DBFOpen.GetStrData(SysVar.TDepositTable, "Cust_Id").ToString() = cCustCode.ToString() And _
             SysVar.TDepositTable.EndOfTable = False
                nMoney += DBFOpen.GetDoubleData(SysVar.TDepositTable, "Balance")
                SysVar.TDepositTable.Next()
            Loop
        End If
        C1NDepInc.Value = nMoney
        C1NDep.Value = nMoney
        lblTot.Text = "Total Payment including Deposit: " & Format(C1NAmount.Value + C1NDep.Value, "$###,###,##0.00")
        nMoney = 0
    End Sub
    ''' <summary>
    ''' Fills the card list with "number;expiry" pairs for this customer and pay type. cPayType must
    ''' have the 20-character form that the callers produce with FillInSpace, because it is compared
    ''' to the stored PayType in the loop test.
    ''' </summary>
    Private Sub LoadCardNumber(ByVal cPayType As String)
        C1CCardList.ClearItems()
        C1CCardList.AddItemTitles("CARD NUMBER;EXPIRY")
        C1CCardList.ColumnWidth = 220
        SysVar.TCCNumTable.ActiveIndex = "CCNUM_CUSTID"
        If SysVar.TCCNumTable.Find("CUST_ID:" & SysFunc.PrepareStr(cCustCode.ToString()) & ";PAYTYPE:" & _
            SysFunc.PrepareStr(cPayType.ToString()), "CCNUM_CUSTID", False, False) = True Then
            Do While DBFOpen.GetStrData(SysVar.TCCNumTable, "Cust_Id").ToString() = cCustCode.ToString() And _
            DBFOpen.GetStrData(SysVar.TCCNumTable, "PayType").ToString() = cPayType.ToString() And _
            SysVar.TCCNumTable.EndOfTable = False
                C1CCardList.AddItem(DBFOpen.GetStrData(SysVar.TCCNumTable, "CCNUMBER").ToString() & ";" & _
                            DBFOpen.GetStrData(SysVar.TCCNumTable, "EXPIRYDATE").ToString())
                SysVar.TCCNumTable.Next()
            Loop
        End If
    End Sub
    ''' <summary>
    ''' True selects entry mode and False selects distribution mode. The two control groups always
    ''' take opposite states, except that Distribute and History follow the entry group.
    ''' </summary>
    Private Sub EnableDisAble(ByVal lAble As Boolean)
        txtSchCustCode.Enabled = lAble
        txtCustName.Enabled = lAble
        tdbPhone.Enabled = lAble
        C1NAmount.Enabled = lAble
        C1NDep.Enabled = lAble
        C1CCardList.Enabled = lAble
        CmbMonth.Enabled = lAble
        CmbYear.Enabled = lAble
        btnCard.Enabled = lAble
        btnPost.Enabled = Not lAble
        btnCancel.Enabled = Not lAble
        btnPayOne.Enabled = Not lAble
        btnPayAll.Enabled = Not lAble
        btnPost.Enabled = Not lAble
        DbGPay.Enabled = Not lAble
        btnDistribute.Enabled = lAble
        btnRecHist.Enabled = lAble
    End Sub
    ''' <summary>
    ''' Posts the distributed payment. It re-sums the grid's APPLY column instead of trusting the
    ''' running counters. Any remainder can become a new deposit. It refuses to post unless the
    ''' applied sum equals amount plus deposit to the cent. It then writes one cash row and one
    ''' payment transaction per nonzero APPLY row, all sharing one transaction number. Finally it
    ''' draws the deposit portion from open deposit records oldest-first in index order.
    ''' </summary>
    Private Sub btnPost_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPost.Click
        Dim nRet As Integer = DbGPay.Splits(0).Rows.Count
        Dim nCount As Integer = 0
        Dim nTotal As Double = 0
        Dim nDeposit As Double = 0
        Dim [cStr] As String
        Dim bAddDepo As Boolean = False
        Dim PostDate As Date = Now.Date
        If Not C1DTransDate.ValueIsDbNull Then
            PostDate = C1DTransDate.Value
        End If
        SysVar.TInvoiceTable.ActiveIndex = "INVOICE_STATUS"
        ' Disabled for the duration so a second click cannot post twice. Every early exit below
        ' re-enables it.
        btnPost.Enabled = False
        ' nRet becomes the index of the last grid row, or -1 when the grid is empty.
        nRet -= 1
        If nRet >= 0 And C1NAmount.Value + C1NDep.Value > 0 Then
            For nCount = 0 To nRet
                nTotal += DbGPay(nCount, 4)
            Next
            ' For example, amount 300 plus deposit 50 with 320 applied leaves nToApply 30.
            nToApply = Math.Round(C1NAmount.Value + C1NDep.Value - nTotal, 2)
            nApplied = Math.Round(nTotal, 2)
            lblApply.Text = Format(nToApply, "$###,###,##0.00")
            lblApply.Refresh()
            lblApplied.Text = Format(nApplied, "$###,###,##0.00")
            lblApplied.Refresh()
            ' When the user accepts, the remainder is counted as applied, so the balance check
            ' below passes. It is written later as a new deposit record.
            If nToApply > 0.0 Then
                If MsgBox("Amount left to Apply: " & lblApply.Text.ToString().Trim() & " - Save it to Customer Deposit file?", _
                   MsgBoxStyle.YesNo, "Amount received greater then Amount Owed") = MsgBoxResult.Yes Then
                    nDeposit = nToApply
                    bAddDepo = True
                    nApplied += nToApply
                    nTotal = nApplied
                    nToApply = 0.0
                    lblApply.Text = Format(nToApply, "$###,###,##0.00")
                    lblApply.Refresh()
                    lblApplied.Text = Format(nApplied, "$###,###,##0.00")
                    lblApplied.Refresh()
                End If
            End If
            Dim cApplied As String = Str(nTotal)
            [cStr] = Str(C1NAmount.Value + C1NDep.Value)
            cApplied = SysFunc.CheckCents(cApplied.ToString())
            [cStr] = SysFunc.CheckCents([cStr].ToString())
            ' Both sides go through CheckCents and are compared as text. If the user declines the
            ' 30 remainder from the example above, 320 and 350 differ and the post is refused.
            If Not String.Equals(cApplied.ToString(), [cStr].ToString()) Then
                MsgBox("Can NOT Post - Not in Balance", MsgBoxStyle.Critical, "Payment and Amount Received Validation")
                btnPost.Enabled = True
                Exit Sub
            End If
            If MsgBox("Post Payment Entered?", MsgBoxStyle.YesNo, "Post Payment") = MsgBoxResult.No Then
                btnPost.Enabled = True
                Exit Sub
            End If
            Cursor.Current = Cursors.WaitCursor
            ' The loop body runs once. It ends with an unconditional Exit Do, and the deposit
            ' loop's Exit Do statements leave only the inner loop.
            Dim bLoop As Boolean = True
            Dim nTransNo As Long = 0
            ' One transaction number ties together the cash row, every payment row and the printed
            ' receipt.
            nTransNo = SysFunc.ReturnNextTransNo()
            Do While bLoop = True
                SysVar.TCashTable.Insert()
                SysVar.TCashTable.PutString("Cust_Id", cCustCode.ToString().Trim().ToUpper())
                If Not C1DTransDate.ValueIsDbNull Then
                    SysVar.TCashTable.PutDateTime("TransDate", C1DTransDate.Value)
                Else
                    SysVar.TCashTable.PutDateTime("TransDate", Date.Now.Date)
                End If
                If Not C1DChequeDate.ValueIsDbNull Then
                    SysVar.TCashTable.PutDateTime("CheqDate", C1DChequeDate.Value)
                Else
                    SysVar.TCashTable.PutDateTime("CheqDate", Date.Now.Date)
                End If
                SysVar.TCashTable.PutString("PayType", CmbPayType.Text.ToString().ToUpper())
                SysVar.TCashTable.PutInt64("TransNo", nTransNo)
                SysVar.TCashTable.PutString("CheqNo", txtCheqNo.Text.ToString().Trim().ToUpper())
                SysVar.TCashTable.PutString("Notes", txtNotes.Text.ToString().Trim())
                SysVar.TCashTable.PutString("PaidBy", txtPaidBy.Text.ToString().Trim())
                ' Amount holds the whole receipt including deposit. DepInc records the deposit
                ' share separately.
                SysVar.TCashTable.PutDouble("Amount", CDbl(C1NAmount.Value + C1NDep.Value))
                SysVar.TCashTable.PutDouble("DepInc", CDbl(C1NDep.Value))
                SysVar.TCashTable.PutString("CCNumber", txtCCNumber.Text.ToString().Trim())
                Dim cExpDate As String = ""
                ' Stored as month, slash, year from the combos; with nothing chosen it is just
                ' "/". C1CCardList_Validating reads saved expiry text in this same layout.
                cExpDate = CmbMonth.Text.ToString().Trim() & "/" & CmbYear.Text.ToString().Trim()
                SysVar.TCashTable.PutString("ExpiryDate", cExpDate.ToString().Trim())
                SysVar.TCashTable.PutString("UserId", SysVar.iUserId.ToString().Trim())
                SysVar.TCashTable.PutDateTime("ChgDate", Now)
                SysVar.TCashTable.Post()
                SysVar.TCashTable.Unlock(SysVar.TCashTable.CurrentRow.RowId)
                cExpDate = Nothing
                ' Each row with a nonzero rounded APPLY value gets a P transaction. Its Total is
                ' negated, so applying 200.00 writes -200.00, and LoadData's next sum for that
                ' invoice drops by 200.
                For nCount = 0 To nRet
                    nTotal = CDbl(DbGPay(nCount, 4))
                    nTotal = Math.Round(nTotal, 2)
                    If Not nTotal = 0 Then
                        nTotal = nTotal * -1
                        SysVar.TTransTable.Insert()
                        SysVar.TTransTable.PutString("Cust_Id", cCustCode.ToString().Trim().ToUpper())
                        SysVar.TTransTable.PutInt64("TransNo", nTransNo)
                        SysVar.TTransTable.PutString("TransType", "P")
                        If Not C1DTransDate.ValueIsDbNull Then
                            SysVar.TTransTable.PutDateTime("TransDate", C1DTransDate.Value)
                        Else
                            SysVar.TTransTable.PutDateTime("TransDate", Date.Now.Date)
                        End If
                        SysVar.TTransTable.PutInt64("Invoice", DbGPay(nCount, 0))
                        SysVar.TTransTable.PutDouble("Gst", 0)
                        SysVar.TTransTable.PutDouble("Pst", 0)
                        SysVar.TTransTable.PutDouble("OtherTax1", 0)
                        SysVar.TTransTable.PutDouble("OtherTax2", 0)
                        SysVar.TTransTable.PutDouble("Total", nTotal)
                        SysVar.TTransTable.PutDouble("Deductible", 0)
                        SysVar.TTransTable.PutBoolean("DedPay", False)
                        SysVar.TTransTable.PutString("PayType", CmbPayType.Text.ToString().ToUpper())
                        SysVar.TTransTable.PutString("CheqNo", txtCheqNo.Text.ToString().Trim().ToUpper())
                        If Not C1DChequeDate.ValueIsDbNull Then
                            SysVar.TTransTable.PutDateTime("CheqDate", C1DChequeDate.Value)
                        Else
                            SysVar.TTransTable.PutDateTime("CheqDate", Date.Now.Date)
                        End If
                        SysVar.TTransTable.PutBoolean("ReOpen", False)
                        SysVar.TTransTable.PutString("Notes", txtNotes.Text.ToString().Trim())
                        SysVar.TTransTable.PutString("UserId", SysVar.iUserId.ToString().Trim())
                        SysVar.TTransTable.PutDateTime("ChgDate", Now)
                        SysVar.TTransTable.Post()
                        SysVar.TTransTable.Unlock(SysVar.TTransTable.CurrentRow.RowId)
                        ' PostOffset gets the positive amount again. The invoice's stored balance
                        ' is then recomputed using PostDate, which is the transaction date or
                        ' today.
                        DBFOpen.PostOffset(cCustCode.ToString(), nTransNo, Val(DbGPay(nCount, 0)), nTotal * -1, "P", "PAYMENT")
                        SysFunc.PostInvoiceBalanceAmt(Val(DbGPay(nCount, 0)), PostDate.Date, False)
                    End If
                Next
                ' Consumes C1NDep, which LoadData may have capped, from open deposits. Each pass
                ' finds the first record for the customer with ZeroBal False. A record whose
                ' balance is not above the remainder is emptied and flagged, so the next Find
                ' moves past it. A larger record is reduced and ends the loop. For example, 80
                ' against records of 50 and 40 leaves 0 and 10.
                If C1NDep.Value > 0 Then
                    Dim nDepLeft As Double = 0
                    Dim bLoopDep As Boolean = True
                    nDepLeft = CDbl(C1NDep.Value)
                    SysVar.TDepositTable.ActiveIndex = "DEPOSIT_CUSTID"
                    Do While bLoopDep = True
                        If SysVar.TDepositTable.Find("CUST_ID:" & SysFunc.PrepareStr(cCustCode.ToString()) & ";ZEROBAL:" & "False", _
                            "DEPOSIT_CUSTID", False, False) = True Then
                            If DBFOpen.GetDoubleData(SysVar.TDepositTable, "Balance") > 0.0 Then
                                ' When the lock fails, Continue Do repeats the Find and tries the
                                ' same record again.
                                If DBFOpen.LockRecord(SysVar.TDepositTable, "Customer Deposits Record") = False Then
                                    Continue Do
                                End If
                                If DBFOpen.GetDoubleData(SysVar.TDepositTable, "Balance") > nDepLeft Then
                                    nTotal = DBFOpen.GetDoubleData(SysVar.TDepositTable, "Applied") + nDepLeft
                                    nTotal = Math.Round(nTotal, 2)
                                    SysVar.TDepositTable.PutDouble("Applied", nTotal)
                                    nTotal = DBFOpen.GetDoubleData(SysVar.TDepositTable, "Balance") - nDepLeft
                                    nTotal = Math.Round(nTotal, 2)
                                    SysVar.TDepositTable.PutDouble("Balance", nTotal)
                                    ' A leftover of 0.10 or less is treated as used up, so the
                                    ' record is closed rather than left with cents.
                                    If nTotal <= 0.1 Then
                                        SysVar.TDepositTable.PutDouble("Balance", 0.0)
                                        SysVar.TDepositTable.PutBoolean("ZeroBal", True)
                                    End If
                                    nDepLeft = 0.0
                                    bLoopDep = False
                                    SysVar.TDepositTable.Post()
                                    SysVar.TDepositTable.Unlock(SysVar.TDepositTable.CurrentRow.RowId)
                                    Exit Do
                                Else
                                    nTotal = DBFOpen.GetDoubleData(SysVar.TDepositTable, "Applied") + _
                                             DBFOpen.GetDoubleData(SysVar.TDepositTable, "Balance")
                                    nTotal = Math.Round(nTotal, 2)
                                    SysVar.TDepositTable.PutDouble("Applied", nTotal)
                                    nTotal = DBFOpen.GetDoubleData(SysVar.TDepositTable, "Balance")
                                    SysVar.TDepositTable.PutDouble("Balance", 0.0)
                                    SysVar.TDepositTable.PutBoolean("ZeroBal", True)
                                    nDepLeft = nDepLeft - nTotal
                                    nDepLeft = Math.Round(nDepLeft, 2)
                                    SysVar.TDepositTable.Post()
                                    SysVar.TDepositTable.Unlock(SysVar.TDepositTable.CurrentRow.RowId)
                                End If
                            Else
                                ' The loop also ends when the first open record has no positive
                                ' balance, or when no open record is found.
                                bLoopDep = False
                                Exit Do
                            End If
                        Else
                            bLoopDep = False
                            Exit Do
                        End If
                    Loop
                    nDepLeft = 0.0
                    bLoopDep = False
                End If
                Exit Do
            Loop
            ' The overpayment becomes a fresh deposit with its full amount as Balance and nothing
            ' applied. Unlike the cash row, empty date pickers store nulls here instead of today's
            ' date.
            If bAddDepo = True Then
                Dim nDepId As Long = 0
                nDepId = SysFunc.ReturnNextDepId()
                SysVar.TDepositTable.Insert()
                SysVar.TDepositTable.PutInt64("DepId", nDepId)
                SysVar.TDepositTable.PutString("Cust_Id", cCustCode.ToString())
                SysVar.TDepositTable.PutBoolean("ZeroBal", False)
                SysVar.TDepositTable.PutDouble("Amount", nDeposit)
                SysVar.TDepositTable.PutString("Cheq", txtCheqNo.Text.ToString().Trim())
                SysVar.TDepositTable.PutString("Notes", "Over Payment. Balance Transfer to Deposit")
                SysVar.TDepositTable.PutDouble("Applied", 0.0)
                SysVar.TDepositTable.PutDouble("Balance", nDeposit)
                SysVar.TDepositTable.PutString("PayType", CmbPayType.Text.ToString().Trim())
                If Not C1DTransDate.ValueIsDbNull Then
                    SysVar.TDepositTable.PutDateTime("DepDate", C1DTransDate.Value)
                Else
                    SysVar.TDepositTable.PutNull("DepDate")
                End If
                If Not C1DChequeDate.ValueIsDbNull Then
                    SysVar.TDepositTable.PutDateTime("CheqDate", C1DChequeDate.Value)
                Else
                    SysVar.TDepositTable.PutNull("CheqDate")
                End If
                SysVar.TDepositTable.PutString("UserId", SysVar.iUserId.ToString().Trim())
                SysVar.TDepositTable.PutDateTime("ChgDate", Now)
                SysVar.TDepositTable.Post()
                SysVar.TDepositTable.Unlock(SysVar.TDepositTable.CurrentRow.RowId)
                nDepId = 0
            End If
            ' Runs after all payment and deposit writes, so it sees this receipt.
            SysFunc.UpdateCreditLimit(cCustCode.ToString())
            If MsgBox("Print Payment Receipt?", MsgBoxStyle.YesNo, "Print Receipt") = MsgBoxResult.Yes Then
                Dim PrintRec As New PrPayRec(nTransNo)
                PrintRec.ShowDialog(Me)
                PrintRec.Dispose()
            End If
            bLoop = False
            nTransNo = 0
            Cursor.Current = Cursors.Default
            ' Back to entry mode with the same customer still shown. Amounts, deposit and grid are
            ' cleared.
            EnableDisAble(True)
            C1NAmount.Value = 0
            C1NDep.Value = 0
            C1NDepInc.Value = 0
            dsInv.Clear()
            DbGPay.Refresh()
            LblOwe.Text = "Total Outstanding: "
            lblApply.Text = "$0.00"
            lblTot.Text = "Total Payment including Deposit: "
            nToApply = 0
            nApplied = 0
            lblApplied.Text = "$0.00"
            txtCustName.Focus()
        Else
            ' Nothing to post, because the grid is empty or the total is not positive; only the
            ' button is restored.
            btnPost.Enabled = True
        End If
        nRet = 0
        nCount = 0
        nTotal = 0
        nDeposit = 0
        [cStr] = Nothing
        bAddDepo = False
        PostDate = Nothing
    End Sub
    ''' <summary>
    ''' Abandons the distribution. Unlike a post, the deposit fields keep their values.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        EnableDisAble(True)
        C1NAmount.Value = 0
        dsInv.Clear()
        DbGPay.Refresh()
        LblOwe.Text = "Total Outstanding: "
        lblApply.Text = "$0.00"
        lblTot.Text = "Total Payment including Deposit: "
        nToApply = 0
        nApplied = 0
        lblApplied.Text = "$0.00"
        txtCustName.Focus()
    End Sub
    Private Sub BtnExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' First clears every APPLY cell and resets the counters to the full amount. It then fills rows
    ''' in grid order until the money runs out. For example, 250 against 100 and 200 applies 100 and
    ''' 150 and stops. A credit row with outstanding -20 passes the test and raises nToApply by 20.
    ''' </summary>
    Private Sub btnPayAll_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPayAll.Click
        Dim nRet As Integer = DbGPay.Splits(0).Rows.Count
        Dim nCount As Integer = 0
        Dim nFnd As Double = 0
        nRet -= 1
        If nRet >= 0 And C1NAmount.Value + C1NDep.Value > 0 Then
            For nCount = 0 To nRet
                DbGPay(nCount, 4) = 0
                DbGPay.Update()
                Continue For
            Next
            lblApply.Text = Format(C1NAmount.Value + C1NDep.Value, "$###,###,##0.00")
            lblTot.Text = "Total Payment including Deposit: " & Format(C1NAmount.Value + C1NDep.Value, "$###,###,##0.00")
            nToApply = CDbl(C1NAmount.Value + C1NDep.Value)
            nApplied = 0
            lblApplied.Text = "$0.00"
            For nCount = 0 To nRet
                nFnd = DbGPay(nCount, 3)
                If nFnd <= nToApply Then
                    DbGPay(nCount, 4) = nFnd
                    nToApply = nToApply - nFnd
                    nApplied = nApplied + nFnd
                    DbGPay.Update()
                Else
                    ' The row that exhausts the money gets whatever is left, and the loop stops.
                    DbGPay(nCount, 4) = nToApply
                    nApplied = nApplied + nToApply
                    nToApply = 0
                    DbGPay.Update()
                    Exit For
                End If
                If nToApply = 0 Then
                    Exit For
                End If
                Continue For
            Next
            nApplied = Math.Round(nApplied, 2)
            nToApply = Math.Round(nToApply, 2)
            lblApply.Text = Format(nToApply, "$###,###,##0.00")
            lblApply.Refresh()
            lblApplied.Text = Format(nApplied, "$###,###,##0.00")
            lblApplied.Refresh()
        End If
        nRet = 0
        nCount = 0
        nFnd = 0
    End Sub
    ''' <summary>
    ''' Toggles the selected row. An empty APPLY cell receives the smaller of its outstanding amount
    ''' and nToApply. With 40 left against 100 owed, 40 is applied and nothing remains. A filled
    ''' cell is cleared and its amount returned to nToApply.
    ''' </summary>
    Private Sub btnPayOne_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPayOne.Click
        Dim nFound As Double = 0
        If C1NAmount.Value + C1NDep.Value > 0 Then
            If DbGPay.Bookmark >= 0 Then
                nFound = Val(DbGPay(DbGPay.Bookmark, 3))
                If Val(DbGPay(DbGPay.Bookmark, 4)) = 0 Then
                    If nFound <= nToApply Then
                        DbGPay(DbGPay.Bookmark, 4) = nFound
                        nToApply -= nFound
                        nApplied += nFound
                        DbGPay.Update()
                    Else
                        DbGPay(DbGPay.Bookmark, 4) = nToApply
                        nApplied = nApplied + nToApply
                        nToApply = 0
                        DbGPay.Update()
                    End If
                Else
                    nFound = Val(DbGPay(DbGPay.Bookmark, 4))
                    DbGPay(DbGPay.Bookmark, 4) = 0
                    nToApply += nFound
                    nApplied -= nFound
                    DbGPay.Update()
                End If
                nFound = 0
            End If
            nApplied = Math.Round(nApplied, 2)
            nToApply = Math.Round(nToApply, 2)
            lblApply.Text = Format(nToApply, "$###,###,##0.00")
            lblApply.Refresh()
            lblApplied.Text = Format(nApplied, "$###,###,##0.00")
            lblApplied.Refresh()
            DbGPay.Focus()
        Else
            MsgBox("No Payment Amount entered! Please Enter amount of Payment", _
                                MsgBoxStyle.Critical, "Total Payment Amount")
        End If
    End Sub
#Region " txtSchCustCode "
    ''' <summary>
    ''' Double-click and F5 both open the customer-code lookup.
    ''' </summary>
    Private Sub txtSchCustCode_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSchCustCode.DoubleClick
        LookCustomer()
    End Sub
    Private Sub txtSchCustCode_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSchCustCode.KeyDown
        If e.KeyCode = Keys.F5 Then
            e.Handled = True
            LookCustomer()
        End If
    End Sub
    ''' <summary>
    ''' cCustCode is cleared first, so a failed search leaves no customer selected. An unknown code
    ''' opens the lookup and cancels validation, which keeps focus here so the chosen code is
    ''' validated again. A blank code only shows a message and lets focus move.
    ''' </summary>
    Private Sub txtSchCustCode_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtSchCustCode.Validating
        Dim [cStr] As String = txtSchCustCode.Text.ToString().ToUpper().Trim()
        cCustCode = ""
        If [cStr].ToString().Length > 0 Then
            If [cStr].ToString().Length < 20 Then
                [cStr] = SysFunc.FillInSpace([cStr].ToString(), 20)
            End If
            If SysVar.TCustomerTable.Find("CUST_ID:" & SysFunc.PrepareStr([cStr].ToString()), "CUSTOMER_CUSTID", False, False) = True Then
                cCustCode = [cStr].ToString()
                PostCust()
                LoadDeposit()
                QuickTot()
            Else
                LookCustomer()
                e.Cancel = True
            End If
        Else
            MsgBox("Blank Customer Code.", MsgBoxStyle.Critical, "Customer Code Validation")
        End If
        [cStr] = Nothing
    End Sub
#End Region
    ''' <summary>
    ''' Same toggle as btnPayOne_Click, triggered from the grid itself and without re-focusing it.
    ''' </summary>
    Private Sub DbGPay_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DbGPay.DoubleClick
        Dim nFound As Double = 0
        If C1NAmount.Value + C1NDep.Value > 0 Then
            If DbGPay.Bookmark >= 0 Then
                nFound = Val(DbGPay(DbGPay.Bookmark, 3))
                If Val(DbGPay(DbGPay.Bookmark, 4)) = 0 Then
                    If nFound <= nToApply Then
                        DbGPay(DbGPay.Bookmark, 4) = nFound
                        nToApply -= nFound
                        nApplied += nFound
                        DbGPay.Update()
                    Else
                        DbGPay(DbGPay.Bookmark, 4) = nToApply
                        nApplied = nApplied + nToApply
                        nToApply = 0
                        DbGPay.Update()
                    End If
                Else
                    nFound = Val(DbGPay(DbGPay.Bookmark, 4))
                    DbGPay(DbGPay.Bookmark, 4) = 0
                    nToApply += nFound
                    nApplied -= nFound
                    DbGPay.Update()
                End If
                nFound = 0
            End If
            nApplied = Math.Round(nApplied, 2)
            nToApply = Math.Round(nToApply, 2)
            lblApply.Text = Format(nToApply, "$###,###,##0.00")
            lblApply.Refresh()
            lblApplied.Text = Format(nApplied, "$###,###,##0.00")
            lblApplied.Refresh()
        Else
            MsgBox("No Payment Amount entered! Please Enter amount of Payment", _
                                MsgBoxStyle.Critical, "Total Payment Amount")
        End If
    End Sub
    ''' <summary>
    ''' Checks an edited APPLY value against the row's outstanding amount and the money left. OldVal
    ''' is the value being replaced, so it is added back to nToApply before comparing. For example,
    ''' with nToApply 50 and a cell changing from 20 to 60, 60 is within 70 and nToApply becomes 10.
    ''' An entry of 0 returns OldVal in full.
    ''' </summary>
    Private Sub DbGPay_BeforeColUpdate(ByVal sender As Object, ByVal e As C1.Win.C1TrueDBGrid.BeforeColUpdateEventArgs) Handles DbGPay.BeforeColUpdate
        Dim nApply As Double = 0
        Dim nOwe As Double = 0
        Try
            Dim OldVal As Double = Val(e.OldValue)
            If C1NAmount.Value + C1NDep.Value > 0 Then
                If DbGPay.Bookmark >= 0 Then
                    nOwe = Val(DbGPay(DbGPay.Bookmark, 3))
                    nApply = Val(e.Column.DataColumn.Value)
                    nOwe = Math.Round(nOwe, 2)
                    nApply = Math.Round(nApply, 2)
                    If nApply <> 0 Then
                        ' Credit rows have a negative outstanding amount. A value more negative
                        ' than it is refused, so -30 against -20 fails.
                        If nApply < 0 And nOwe < 0 Then
                            If nApply < nOwe Then
                                MsgBox("Amount Entered greater then Amount Outstanding!", MsgBoxStyle.Critical, "Amount Entered Validation")
                                e.Cancel = True
                            ElseIf nApply > nToApply + OldVal Then
                                MsgBox("Amount Entered greater then Amount left to apply!", MsgBoxStyle.Critical, "Amount Entered Validation")
                                e.Cancel = True
                            Else
                                nToApply = nToApply - (nApply - OldVal)
                                nApplied += nApply - OldVal
                            End If
                        Else
                            If nApply > nOwe Then
                                MsgBox("Amount Entered greater then Amount Outstanding!", MsgBoxStyle.Critical, "Amount Entered Validation")
                                e.Cancel = True
                            ElseIf nApply > nToApply + OldVal Then
                                MsgBox("Amount Entered greater then Amount left to apply!", MsgBoxStyle.Critical, "Amount Entered Validation")
                                e.Cancel = True
                            Else
                                nToApply = nToApply - (nApply - OldVal)
                                nApplied += nApply - OldVal
                            End If
                        End If
                    Else
                        nToApply += OldVal
                        nApplied -= OldVal
                    End If
                    nApply = 0
                    nOwe = 0
                End If
                nApplied = Math.Round(nApplied, 2)
                nToApply = Math.Round(nToApply, 2)
                lblApply.Text = Format(nToApply, "$###,###,##0.00")
                lblApply.Refresh()
                lblApplied.Text = Format(nApplied, "$###,###,##0.00")
                lblApplied.Refresh()
            Else
                ' With no positive amount plus deposit, every grid edit is refused.
                e.Cancel = True
            End If
        Catch ex As Exception
            ' Conversion or formatting exceptions are reported in a message box.
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Error in Amount Entered")
        End Try
    End Sub
    ''' <summary>
    ''' Requires a positive amount plus deposit. Distribution mode is entered only when LoadData
    ''' found outstanding invoices.
    ''' </summary>
    Private Sub btnDistribute_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDistribute.Click
        If C1NAmount.Value + C1NDep.Value > 0 Then
            LblOwe.Text = "Total Outstanding:"
            lblApplied.ResetText()
            lblApply.ResetText()
            If LoadData() Then
                EnableDisAble(False)
            Else
                EnableDisAble(True)
                C1NDepInc.Value = 0
                C1NDep.Value = 0
            End If
        Else
            MsgBox("Please Enter Amount to Apply (Distribute)", _
                    MsgBoxStyle.Critical, "Distribute Payment")
        End If
    End Sub
    ''' <summary>
    ''' Keeps the deposit within what LoadDeposit found. For example, 100 entered against 75.25
    ''' available is reset to 75.25.
    ''' </summary>
    Private Sub C1NDep_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles C1NDep.Validating
        If C1NDep.Value > C1NDepInc.Value Then
            C1NDep.Value = C1NDepInc.Value
        End If
        lblTot.Text = "Total Payment including Deposit: " & Format(C1NAmount.Value + C1NDep.Value, "$###,###,##0.00")
    End Sub
#Region " txtCustName "
    Private Sub txtCustName_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCustName.DoubleClick
        LookCustName()
    End Sub
    Private Sub txtCustName_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCustName.KeyDown
        If e.KeyCode = Keys.F5 Then
            e.Handled = True
            LookCustName()
        End If
    End Sub
    ''' <summary>
    ''' The name is upper-cased and passed through FillInSpace with width 50. No search runs when
    ''' the current customer row already has this company name, compared in upper case. An unknown
    ''' name opens the lookup. Validation is cancelled only when ValidateCustName still cannot find
    ''' the name afterwards.
    ''' </summary>
    Private Sub txtCustName_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtCustName.Validating
        Dim [cStr] As String = txtCustName.Text.ToString().ToUpper().Trim()
        If [cStr].ToString().Length > 0 Then
            If [cStr].ToString().Length < 50 Then
                [cStr] = SysFunc.FillInSpace([cStr].ToString(), 50)
            End If
            If Not DBFOpen.GetStrData(SysVar.TCustomerTable, "Company").ToString().ToUpper() = [cStr].ToString() Then
                If SysVar.TCustomerTable.Find("COMPANY:" & SysFunc.PrepareStr([cStr].ToString()), _
                "CUSTOMER_COMPANY", False, False) = True Then
                    cCustCode = DBFOpen.GetStrData(SysVar.TCustomerTable, "Cust_Id").ToString()
                    PostCust()
                    LoadDeposit()
                    QuickTot()
                Else
                    LookCustName()
                    If ValidateCustName() = True Then
                        e.Cancel = True
                    End If
                End If
            End If
        End If
        [cStr] = Nothing
    End Sub
#End Region

    ''' <summary>
    ''' Returns True on failure: the name is not on file after a message. A match reloads the
    ''' customer exactly as the validating handler does.
    ''' </summary>
    Private Function ValidateCustName() As Boolean
        Dim bRet As Boolean = False
        Dim [cStr] As String = txtCustName.Text.ToString().ToUpper().Trim()
        If [cStr].ToString().Length > 0 Then
            If [cStr].ToString().Length < 50 Then
                [cStr] = SysFunc.FillInSpace([cStr].ToString(), 50)
            End If
            If Not DBFOpen.GetStrData(SysVar.TCustomerTable, "Company").ToString().ToUpper() = [cStr].ToString() Then
                If SysVar.TCustomerTable.Find("COMPANY:" & SysFunc.PrepareStr([cStr].ToString()), _
                "CUSTOMER_COMPANY", False, False) = True Then
                    cCustCode = DBFOpen.GetStrData(SysVar.TCustomerTable, "Cust_Id").ToString()
                    PostCust()
                    LoadDeposit()
                    QuickTot()
                Else
                    MsgBox("Customer Name NOT on File.", MsgBoxStyle.Critical, "Customer Name Validation")
                    bRet = True
                End If
            End If
        End If
        [cStr] = Nothing
        Return bRet
    End Function

#Region "   Phone "
    Private Sub tdbPhone_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tdbPhone.DoubleClick
        LookCustPhone()
    End Sub
    ''' <summary>
    ''' When the value holds exactly 3 characters, the caret is placed at position 4 so typing
    ''' continues after them.
    ''' </summary>
    Private Sub tdbPhone_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tdbPhone.GotFocus
        If tdbPhone.Value.ToString().Trim().Length = 3 Then
            tdbPhone.SelectionStart = tdbPhone.Value.ToString().Trim().Length + 1
        End If
    End Sub
    Private Sub tdbPhone_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tdbPhone.KeyDown
        If e.KeyCode = Keys.F5 Then
            e.Handled = True
            LookCustPhone()
        End If
    End Sub
    ''' <summary>
    ''' The value is passed through FillInSpace with width 14 and searched on the CUSTOMER_PHCUST
    ''' index. The search is skipped when the current customer already has this phone. A match
    ''' reloads the customer and deposit. A miss opens the lookup, and focus is held only if
    ''' ValidatePhone still fails.
    ''' </summary>
    Private Sub tdbPhone_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles tdbPhone.Validating
        Dim [cStr] As String = tdbPhone.Value.ToString().Trim()
        If [cStr].ToString().Length > 0 Then
            If [cStr].ToString().Length < 14 Then
                [cStr] = SysFunc.FillInSpace([cStr].ToString(), 14)
            End If
            If Not DBFOpen.GetStrData(SysVar.TCustomerTable, "Phone").ToString().ToUpper() = [cStr].ToString() Then
                If SysVar.TCustomerTable.Find("PHONE:" & SysFunc.PrepareStr([cStr].ToString()), _
                 "CUSTOMER_PHCUST", True, False) = True Then
                    cCustCode = DBFOpen.GetStrData(SysVar.TCustomerTable, "Cust_Id").ToString()
                    PostCust()
                    LoadDeposit()
                Else
                    LookCustPhone()
                    If ValidatePhone() = True Then
                        e.Cancel = True
                    End If
                End If
            End If
        End If
        [cStr] = Nothing
    End Sub
#End Region

    ''' <summary>
    ''' Returns True when the phone is not on file. A blank value returns False without searching.
    ''' </summary>
    Private Function ValidatePhone() As Boolean
        Dim [cStr] As String = ""
        Dim bRet As Boolean = False
        [cStr] = tdbPhone.Value.ToString().Trim()
        If [cStr].ToString().Length > 0 Then
            If [cStr].ToString().Length < 14 Then
                [cStr] = SysFunc.FillInSpace([cStr].ToString(), 14)
            End If
            If SysVar.TCustomerTable.Find("PHONE:" & SysFunc.PrepareStr([cStr].ToString()), _
                 "CUSTOMER_PHCUST", True, False) = True Then
                cCustCode = DBFOpen.GetStrData(SysVar.TCustomerTable, "Cust_Id").ToString()
                PostCust()
                LoadDeposit()
            Else
                MsgBox("Customer Telephone # NOT on File.", MsgBoxStyle.Critical, "Customer Telephone # Validation")
                bRet = True
            End If
        End If
        [cStr] = Nothing
        Return bRet
    End Function

    ''' <summary>
    ''' Marks the grid error as handled after showing it, so the grid does not raise its own error.
    ''' </summary>
    Private Sub DbGPay_Error(ByVal sender As Object, ByVal e As C1.Win.C1TrueDBGrid.ErrorEventArgs) Handles DbGPay.Error
        MsgBox(e.Exception.Message, MsgBoxStyle.Critical, "Error in Amount Entered")
        e.Handled = True
    End Sub

    ''' <summary>
    ''' When editing of a cell begins, its current APPLY value is returned to nToApply and removed
    ''' from nApplied.
    ''' </summary>
    Private Sub DbGPay_BeforeColEdit(ByVal sender As Object, ByVal e As C1.Win.C1TrueDBGrid.BeforeColEditEventArgs) Handles DbGPay.BeforeColEdit
        Dim nApply As Double = 0
        nApply = Val(DbGPay(DbGPay.Bookmark, 4))
        nToApply += nApply
        nApplied -= nApply
        nApplied = Math.Round(nApplied, 2)
        nToApply = Math.Round(nToApply, 2)
        nApply = 0
    End Sub

    ''' <summary>
    ''' Requires write access to customer maintenance. Distribute and Exit are disabled while the
    ''' card dialog is open. On OK the new card's id is read from SysVar.iRetVal. Its pay type is
    ''' looked up and passed through FillInSpace with width 20, then the card list is reloaded for
    ''' that type.
    ''' </summary>
    Private Sub btnCard_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCard.Click
        If SysFunc.ScrAccess(SysVar.CUSTOMER_MAINTENANCE, "W") = True Then
            Dim AddCard As New FrmCCard(0, cCustCode.ToString(), True)
            btnDistribute.Enabled = False
            BtnExit.Enabled = False
            If AddCard.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                Dim cPayType As String = ""
                If SysVar.TCCNumTable.Find("CCID:" & Val(SysVar.iRetVal.ToString()), "CCNUM_CCID", False, False) = True Then
                    cPayType = DBFOpen.GetStrData(SysVar.TCCNumTable, "PAYTYPE").ToString().Trim()
                    cPayType = SysFunc.FillInSpace(cPayType.ToString(), 20)
                    LoadCardNumber(cPayType.ToString())
                End If
                cPayType = Nothing
            End If
            AddCard.Dispose()
            btnDistribute.Enabled = True
            BtnExit.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' The pay-type text is passed through FillInSpace with width 20 and looked up. Types flagged
    ''' REQNUMBER enable the card controls and load the customer's saved cards. Other types clear
    ''' and disable them. Text not found in the table leaves the controls as they were.
    ''' </summary>
    Private Sub CmbPayType_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles CmbPayType.Validating
        Dim [cStr] As String = CmbPayType.Text.ToString().Trim()
        If [cStr].ToString().Length > 0 Then
            [cStr] = SysFunc.FillInSpace([cStr].ToString(), 20)
            If SysVar.TPayTypeTable.Find("PAYTYPE:" & SysFunc.PrepareStr([cStr].ToString()), _
                    "PAYTYPE_PAYTYPE", False, False) = True Then
                If DBFOpen.GetBooleanData(SysVar.TPayTypeTable, "REQNUMBER") = True Then
                    C1CCardList.Enabled = True
                    CmbMonth.Enabled = True
                    CmbYear.Enabled = True
                    btnCard.Enabled = True
                    LoadCardNumber([cStr].ToString())
                Else
                    C1CCardList.ClearItems()
                    C1CCardList.Enabled = False
                    CmbMonth.Enabled = False
                    CmbYear.Enabled = False
                    btnCard.Enabled = False
                End If
            End If
        End If
        [cStr] = Nothing
    End Sub

    ''' <summary>
    ''' Copies the chosen card number. Expiry text of at least 7 characters is split as characters
    ''' 1–2 for the month and 4–7 for the year, matching what btnPost stores. FindStringExact gives
    ''' -1 when the value is not in a list, which clears that selection.
    ''' </summary>
    Private Sub C1CCardList_Validating(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles C1CCardList.Validating
        If C1CCardList.ListCount > 0 AndAlso C1CCardList.SelectedIndex >= 0 Then
            txtCCNumber.Text = C1CCardList.Columns(0).CellText(C1CCardList.SelectedIndex).ToString()
            Dim cMon As String = ""
            Dim cYear As String = ""
            cMon = C1CCardList.Columns(1).CellText(C1CCardList.SelectedIndex).ToString()
            cYear = cMon.ToString()
            If cMon.ToString().Length >= 7 Then
                cMon = Mid(cMon.ToString(), 1, 2)
                cYear = Mid(cYear.ToString(), 4, 4)
                CmbMonth.SelectedIndex = CmbMonth.FindStringExact(cMon.ToString())
                CmbYear.SelectedIndex = CmbYear.FindStringExact(cYear.ToString())
            End If
            cMon = Nothing
            cYear = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Only warns and never cancels. A card expires when its year is before the current year, or
    ''' the year matches and its month is earlier. With the current month 7 and a card month 5 in
    ''' the same year, the message appears.
    ''' </summary>
    Private Sub CmbYear_Validating(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles CmbYear.Validating
        If CmbYear.SelectedIndex >= 0 And txtCCNumber.Text.ToString().Trim().Length > 0 Then
            Dim DateChg As Date = Now
            DateChg = DateChg.Date
            If DateChg.Year >= Val(CmbYear.Text) Then
                If CmbMonth.SelectedIndex >= 0 Then
                    DateChg = Now
                    DateChg = DateChg.Date
                    If DateChg.Year > Val(CmbYear.Text) Or DateChg.Month > Val(CmbMonth.Text) Then
                        MsgBox("Expired Card!", MsgBoxStyle.Critical, "Credit Card Expiry Validation")
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Keeps the total label in step with the amount, using the same sum as PostCust.
    ''' </summary>
    Private Sub C1NAmount_Validating(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles C1NAmount.Validating
        lblTot.Text = "Total Payment including Deposit: " & Format(C1NAmount.Value + C1NDep.Value, "$###,###,##0.00")
    End Sub

    ''' <summary>
    ''' Opens the payment history for the trimmed code typed, even when that code has not yet passed
    ''' validation.
    ''' </summary>
    Private Sub btnRecHist_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnRecHist.Click
        If txtSchCustCode.Text.ToString().Trim().Length > 0 Then
            Dim AddCard As New PayHist(txtSchCustCode.Text.ToString().Trim())
            AddCard.ShowDialog(Me)
            AddCard.Dispose()
        End If
    End Sub
#End Region
End Class
