''' <summary>
''' Payment on the one receivable invoice shown (the receivables counterpart of PayOnePay), for an
''' on-account customer or a cash sale (no customer code). It posts as the receipts screen (PayInv)
''' posts a payment on one invoice: a CASH row, a TRANS "P" row of the same TransNo with its offset,
''' the invoice's paid, outstanding and status, and the customer's balance. lDed marks a deductible
''' payment (DedPay), which the receipt (PrPayRec) addresses to the insured.
''' </summary>
Public Class PayOneInv
    Dim nInvoice As Long
    Dim lDedPay As Boolean
    Dim nOutStand As Double
    ''' <summary>
    ''' Stays blank when the invoice is not found or has no customer; a blank code is posted as the
    ''' Cust_Id of the CASH and TRANS rows.
    ''' </summary>
    Dim cCustCode As String = ""

    Sub New()
        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
    End Sub

    Friend Sub New(ByVal nInv As Long, ByVal lDed As Boolean)
        Me.New()

        nInvoice = nInv
        lDedPay = lDed
    End Sub

    Private Sub PayOneInv_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ToolTip.SetToolTip(CmbPayType, "Select Type of Payment received")
        ToolTip.SetToolTip(txtNotes, "Enter comments regarding this payment")
        ToolTip.SetToolTip(C1DCheqDate, "Enter Date on the Cheque")
        ToolTip.SetToolTip(txtCheqNo, "Enter Cheque or Payment reference #")
        ToolTip.SetToolTip(C1DPayDate, "Enter Date of Transaction / Payment Date")
        ToolTip.SetToolTip(C1NAmount, "Enter Payment Amount")
        ToolTip.SetToolTip(btnPost, "Save and Post Payment entered")
        ToolTip.SetToolTip(BtnExit, "Close and Exit (Transaction will not be saved)")

        txtCheqNo.CharacterCasing = CharacterCasing.Upper
        If lDedPay Then Text = "Deductible Payment on Invoice"

        ' The Find leaves TInvoiceTable on this invoice; btnPost_Click reads Company from that
        ' current row for PaidBy, so the table is expected to still be on it at posting time.
        If SysVar.TInvoiceTable.Find("INVOICE:" & nInvoice, "INVOICE_INVOICE", False, False) Then
            cCustCode = DBFOpen.GetStrData(SysVar.TInvoiceTable, "Cust_Id").ToString.Trim.ToUpper
            lblCompany.Text = DBFOpen.GetStrData(SysVar.TInvoiceTable, "Company").ToString.Trim
            ' When the invoice is not found, the outstanding amount stays 0, the amount defaults
            ' to 0, and posting rejects every amount.
            nOutStand = DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "OutStand")
        End If
        lblInvoice.Text = "Invoice #: " & nInvoice
        If cCustCode.Length > 0 Then lblCompany.Text = cCustCode & " - " & lblCompany.Text
        lblOutStand.Text = "Outstanding: " & Format(nOutStand, "$###,###,##0.00")

        ' The amount defaults to the whole outstanding balance.
        C1NAmount.Value = nOutStand
        C1DCheqDate.Value = Date.Now.Date
        C1DPayDate.Value = SysVar.dPostDate.Date
        PayInv.LoadPayType(CmbPayType)

        Cursor.Current = Cursors.Default
    End Sub

    Private Sub PayOneInv_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        If e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Return) Then
            e.Handled = True
            SendKeys.Send("{Tab}")
        End If
    End Sub

    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        ' Setting DialogResult closes the modal dialog without posting anything.
        Me.DialogResult = Windows.Forms.DialogResult.No
    End Sub

    Private Sub btnPost_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPost.Click
        ' Both the entry and the outstanding balance are compared at two decimals; with 100.004
        ' outstanding, 100.00 posts and 100.01 is refused.
        Dim nAmount As Double = Math.Round(CDbl(C1NAmount.Value), 2)
        If nAmount <= 0 Then
            MsgBox("No Payment Amount entered! Please Enter amount of Payment", MsgBoxStyle.Critical, "Total Payment Amount")
            Exit Sub
        End If
        If nAmount > Math.Round(nOutStand, 2) Then
            MsgBox("Amount Entered greater then Amount Outstanding!", MsgBoxStyle.Critical, "Amount Entered Validation")
            Exit Sub
        End If
        If MsgBox("Post Payment Entered?", MsgBoxStyle.YesNo, "Post Payment") = MsgBoxResult.No Then Exit Sub

        Cursor.Current = Cursors.WaitCursor
        ' A blank payment date or cheque date falls back to today.
        Dim dTrans As Date = If(C1DPayDate.ValueIsDbNull, Date.Now.Date, CDate(C1DPayDate.Value))
        Dim dCheq As Date = If(C1DCheqDate.ValueIsDbNull, Date.Now.Date, CDate(C1DCheqDate.Value))
        ' One TransNo ties the CASH row, the TRANS row and the offset together; PayRev finds the
        ' invoice lines of a payment by it.
        Dim nTransNo As Long = SysFunc.ReturnNextTransNo()

        SysVar.TCashTable.Insert()
        SysVar.TCashTable.PutString("Cust_Id", cCustCode)
        SysVar.TCashTable.PutDateTime("TransDate", dTrans)
        SysVar.TCashTable.PutDateTime("CheqDate", dCheq)
        SysVar.TCashTable.PutString("PayType", CmbPayType.Text.ToString().ToUpper())
        SysVar.TCashTable.PutInt64("TransNo", nTransNo)
        SysVar.TCashTable.PutString("CheqNo", txtCheqNo.Text.ToString().Trim().ToUpper())
        SysVar.TCashTable.PutString("Notes", txtNotes.Text.ToString().Trim())
        SysVar.TCashTable.PutString("PaidBy", DBFOpen.GetStrData(SysVar.TInvoiceTable, "Company").ToString().Trim())
        SysVar.TCashTable.PutDouble("Amount", nAmount)
        SysVar.TCashTable.PutDouble("DepInc", 0)
        SysVar.TCashTable.PutBoolean("DedPay", lDedPay)
        SysVar.TCashTable.PutString("UserId", SysVar.iUserId.ToString().Trim())
        SysVar.TCashTable.PutDateTime("ChgDate", Now)
        SysVar.TCashTable.Post()
        SysVar.TCashTable.Unlock(SysVar.TCashTable.CurrentRow.RowId)

        SysVar.TTransTable.Insert()
        SysVar.TTransTable.PutString("Cust_Id", cCustCode)
        SysVar.TTransTable.PutInt64("TransNo", nTransNo)
        SysVar.TTransTable.PutString("TransType", "P")
        SysVar.TTransTable.PutDateTime("TransDate", dTrans)
        SysVar.TTransTable.PutInt64("Invoice", nInvoice)
        SysVar.TTransTable.PutDouble("Gst", 0)
        SysVar.TTransTable.PutDouble("Pst", 0)
        SysVar.TTransTable.PutDouble("OtherTax1", 0)
        SysVar.TTransTable.PutDouble("OtherTax2", 0)
        ' The payment is stored as a negative total, so 250.00 paid is written as -250.00; PayRev
        ' negates Total back when it adds up what a payment paid.
        SysVar.TTransTable.PutDouble("Total", -nAmount)
        SysVar.TTransTable.PutDouble("Deductible", 0)
        SysVar.TTransTable.PutBoolean("DedPay", lDedPay)
        SysVar.TTransTable.PutString("PayType", CmbPayType.Text.ToString().ToUpper())
        SysVar.TTransTable.PutString("CheqNo", txtCheqNo.Text.ToString().Trim().ToUpper())
        SysVar.TTransTable.PutDateTime("CheqDate", dCheq)
        SysVar.TTransTable.PutBoolean("ReOpen", False)
        SysVar.TTransTable.PutString("Notes", txtNotes.Text.ToString().Trim())
        SysVar.TTransTable.PutString("UserId", SysVar.iUserId.ToString().Trim())
        SysVar.TTransTable.PutDateTime("ChgDate", Now)
        SysVar.TTransTable.Post()
        SysVar.TTransTable.Unlock(SysVar.TTransTable.CurrentRow.RowId)
        ' The offset gets the positive amount under the same TransNo and invoice as the TRANS row
        ' posted just before it.
        DBFOpen.PostOffset(cCustCode, nTransNo, nInvoice, nAmount, "P", "PAYMENT")
        ' The invoice's paid, outstanding and status are worked out again only after its TRANS row
        ' is on file, dated on the payment date.
        SysFunc.PostInvoiceBalanceAmt(nInvoice, dTrans.Date, False)
        SysFunc.UpdateCreditLimit(cCustCode)
        SysVar.iDispArList = True
        Cursor.Current = Cursors.Default

        If MsgBox("Print Payment Receipt?", MsgBoxStyle.YesNo, "Print Receipt") = MsgBoxResult.Yes Then
            Dim PrintRec As New PrPayRec(nTransNo)
            PrintRec.ShowDialog(Me)
            PrintRec.Dispose()
        End If
        ' OK is returned once the payment is posted, whether or not the receipt was printed.
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

End Class
