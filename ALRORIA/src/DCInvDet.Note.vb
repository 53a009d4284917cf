Partial Public Class DCInvDet
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' cW is "DEBIT" or "CREDIT": the note raises or lowers what is owed on closed invoice nInv.
    ''' </summary>
    Friend Sub New(ByVal nInv As Long, ByVal cW As String)
        InitializeComponent()
        nInvNum = nInv
        ' Upper-cased so "debit" also works. Any value other than "DEBIT" is handled as a credit
        ' throughout.
        cWhich = cW.ToString.Trim.ToUpper
    End Sub

    Private Sub DCInvDet_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        If e.KeyChar = Chr(13) Then
            e.Handled = True
            SendKeys.Send("{Tab}")
        End If
    End Sub

    Private Sub DCInvDet_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The spelling of labour in the captions follows SysFunc.RetIsItUS.
        cLabSpell = IIf(SysFunc.RetIsItUS(), "Labor", "Labour")
        lblLabourCap.Text = cLabSpell & ":"
        lblLabourAdjCap.Text = cLabSpell & " Adjustment:"
        Me.Text = IIf(cWhich = "DEBIT", "Debit Note", "Credit Note") & " - Invoice " & CStr(nInvNum)
        ToolTip.SetToolTip(C1DTransDate, "Enter the Date of this Transaction")
        ToolTip.SetToolTip(txtNotes, "Enter the reason for this " & IIf(cWhich = "DEBIT", "Debit", "Credit") & " Note")
        ToolTip.SetToolTip(btnSave, "Save and Post the " & IIf(cWhich = "DEBIT", "Debit", "Credit") & " Note")
        ToolTip.SetToolTip(btnCancel, "Cancel and Exit - nothing is saved")
        ' Every adjustment starts at zero and is editable.
        For Each n As C1.Win.C1Input.C1NumericEdit In New C1.Win.C1Input.C1NumericEdit() {C1NPartsAdj, C1NLabourAdj, C1NSuppliesAdj, C1NPstAdj, C1NGstAdj, C1NOTax1Adj, C1NOTax2Adj, C1NTotAdj}
            n.Value = 0
            n.Enabled = True
        Next
        ' The total is then disabled because Adj_TextChanged computes it.
        C1NTotAdj.Enabled = False
        C1DTransDate.Value = SysVar.dPostDate.Date
        ' Configured tax names replace the default captions only when they are set.
        If SysVar.iPstText.ToString.Trim.Length > 0 Then lblPstAdj.Text = SysVar.iPstText.ToString.Trim & " Adjustment:"
        If SysVar.iOtherTax1Text.ToString.Trim.Length > 0 Then lblOTax1Adj.Text = SysVar.iOtherTax1Text.ToString.Trim & ":"
        If SysVar.iOtherTax2Text.ToString.Trim.Length > 0 Then lblOTax2Adj.Text = SysVar.iOtherTax2Text.ToString.Trim & ":"
        ' A missing invoice leaves the screen blank with Save disabled.
        If Not SysVar.TInvoiceTable.Find("INVOICE:" & nInvNum, "INVOICE_INVOICE", False, False) Then
            MsgBox("Invoice Number Not on file.", MsgBoxStyle.Critical, Me.Text)
            btnSave.Enabled = False
            Exit Sub
        End If
        cCust = DBFOpen.GetStrData(SysVar.TInvoiceTable, "Cust_Id").ToString.Trim.ToUpper
        ' A null invoice date falls back to today. That date is also written to TRANS.InvDate.
        dInvDate = IIf(SysVar.TInvoiceTable.Get("InvDate").IsNull, Now.Date, SysVar.TInvoiceTable.Get("InvDate").Value)
        lblInvoice.Text = CStr(nInvNum)
        lblInvDate.Text = "Invoice Date: " & Format(dInvDate, "MMM dd, yyyy")
        For Each l As Label In New Label() {lblCust_Id, lblCompany, lblAddr1, lblAddr2, lblCity, lblProvince, lblPostalCode, lblPlateNo, lblUnitNo, lblDecal, lblMake, _
                                            lblModel, lblSixId, lblVeh_Id, lblRegNo, lblPoNum, lblPstNo, lblKmMp, lblBodyStyle, lblEngineSerial}
            ' Each label's name, less "lbl", is its INVOICE column; for example, lblPoNum shows
            ' PoNum.
            l.Text = DBFOpen.GetStrData(SysVar.TInvoiceTable, l.Name.Substring(3)).ToString.Trim
        Next
        lblPhone.Text = SysFunc.ReturnPhoneFormat(DBFOpen.GetStrData(SysVar.TInvoiceTable, "Phone").ToString)
        lblYear.Text = CStr(DBFOpen.GetInt32Data(SysVar.TInvoiceTable, "Year"))
        lblMileage.Text = CStr(DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "Mileage"))
        lblHours.Text = CStr(DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "Hours"))
        lblOrderNum.Text = CStr(DBFOpen.GetInt64Data(SysVar.TInvoiceTable, "OrderNum"))
        For Each l As Label In New Label() {lblParts, lblLabour, lblSupplies, lblDisCount, lblSubTot, lblGst, lblPst, lblOtherTax1, lblOtherTax2, lblInterest, lblTotal, _
                                            lblAmt_Paid, lblOutStand, lblDebit, lblCredit}
            ' Money labels use the same naming, formatted so that 1234.5 shows as $1,234.50.
            l.Text = Format(DBFOpen.GetDoubleData(SysVar.TInvoiceTable, l.Name.Substring(3)), "$###,###,##0.00")
        Next
        ' Only a CLOSED invoice that is not void can take a note. Otherwise the details still
        ' show, but Save stays disabled.
        If DBFOpen.GetStrData(SysVar.TInvoiceTable, "InvStat").ToString.Trim.ToUpper <> "CLOSED" Or DBFOpen.GetBooleanData(SysVar.TInvoiceTable, "Void") Then
            MsgBox("A Debit or Credit Note can only be entered on a Closed (Posted) Invoice.", MsgBoxStyle.Critical, Me.Text)
            btnSave.Enabled = False
        End If
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub Adj_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles C1NPartsAdj.TextChanged, C1NLabourAdj.TextChanged, _
            C1NSuppliesAdj.TextChanged, C1NPstAdj.TextChanged, C1NGstAdj.TextChanged, C1NOTax1Adj.TextChanged, C1NOTax2Adj.TextChanged
        ' Recomputed on every change of any line. For example, parts 100 plus GST 5 shows 105.00.
        C1NTotAdj.Value = Math.Round(Val(C1NPartsAdj.Value) + Val(C1NLabourAdj.Value) + Val(C1NSuppliesAdj.Value) + Val(C1NPstAdj.Value) + _
                                     Val(C1NGstAdj.Value) + Val(C1NOTax1Adj.Value) + Val(C1NOTax2Adj.Value), 2)
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' Cancel returns No rather than Cancel.
        DialogResult = Windows.Forms.DialogResult.No
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        ' aLine and aAmt must stay in the same order. Indexes 3 to 6 are read below as PST, GST
        ' and the two other taxes, and each name tags its offset line.
        Dim aLine() As String = {"PARTS", "LABOUR", "SUPPLIES", "PST", "GST", "OTAX1", "OTAX2"}
        Dim aAmt() As Double = {Val(C1NPartsAdj.Value), Val(C1NLabourAdj.Value), Val(C1NSuppliesAdj.Value), Val(C1NPstAdj.Value), Val(C1NGstAdj.Value), _
                                Val(C1NOTax1Adj.Value), Val(C1NOTax2Adj.Value)}
        ' The amounts are entered as positive numbers. nSign makes a debit add to the invoice and
        ' a credit subtract.
        Dim nSign As Double = IIf(cWhich = "DEBIT", 1.0, -1.0)
        Dim nTot As Double = 0.0
        For Each n As Double In aAmt
            nTot += n
        Next
        nTot = Math.Round(nTot, 2)
        ' Only the sum must be above zero, so single lines may be negative. For example, parts 50
        ' and labour -20 gives 30, which passes.
        If nTot <= 0 Then
            MsgBox("Please Enter the Adjustment Amounts (the Total must be above zero).", MsgBoxStyle.Critical, Me.Text)
            C1NPartsAdj.Focus()
            Exit Sub
        End If
        If txtNotes.Text.Trim.Length = 0 Then
            MsgBox("Please Enter the reason in Transaction Notes.", MsgBoxStyle.Critical, Me.Text)
            txtNotes.Focus()
            Exit Sub
        End If
        If MsgBox("Post " & Me.Text & " of " & Format(nTot, "$###,###,##0.00") & "?", MsgBoxStyle.YesNo, Me.Text) = MsgBoxResult.No Then Exit Sub
        ' The invoice is found again and locked here, since another user may have changed it after
        ' Load.
        If Not SysVar.TInvoiceTable.Find("INVOICE:" & nInvNum, "INVOICE_INVOICE", False, False) OrElse _
           Not DBFOpen.LockRecord(SysVar.TInvoiceTable, "Invoice Header Record") Then
            MsgBox("Invoice Header Record Locked by another.  Cannot Save record.", MsgBoxStyle.Critical, Me.Text)
            Exit Sub
        End If
        Dim cField As String = IIf(cWhich = "DEBIT", "Debit", "Credit")
        ' For a credit of 50 on 200 outstanding, OutStand becomes 150, Credit drops by 50 and the
        ' status stays DUE. A credit of 200 gives 0, so PAID. A debit of 30 on 0 gives 30, so DUE.
        Dim nOut As Double = Math.Round(DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "OutStand") + nTot * nSign, 2)
        SysVar.TInvoiceTable.PutDouble(cField, Math.Round(DBFOpen.GetDoubleData(SysVar.TInvoiceTable, cField) + nTot * nSign, 2))
        SysVar.TInvoiceTable.PutDouble("OutStand", nOut)
        SysVar.TInvoiceTable.PutString("Status", IIf(nOut > 0.0, "DUE", "PAID"))
        SysVar.TInvoiceTable.Post()
        SysVar.TInvoiceTable.Unlock(SysVar.TInvoiceTable.CurrentRow.RowId)
        ' The transaction is recorded only after the invoice is posted. TransType X marks a debit
        ' and Y a credit.
        Dim nTrans As Long = SysFunc.ReturnNextTransNo()
        Dim cTrType As String = IIf(cWhich = "DEBIT", "X", "Y")
        SysVar.TTransTable.Insert()
        SysVar.TTransTable.PutInt64("TransNo", nTrans)
        SysVar.TTransTable.PutString("Cust_Id", cCust)
        SysVar.TTransTable.PutString("TransType", cTrType)
        ' A blank transaction date falls back to the posting date.
        SysVar.TTransTable.PutDateTime("TransDate", IIf(C1DTransDate.ValueIsDbNull, SysVar.dPostDate.Date, C1DTransDate.Value))
        SysVar.TTransTable.PutDateTime("InvDate", dInvDate)
        SysVar.TTransTable.PutInt64("Invoice", nInvNum)
        ' Only the taxes are stored per line on TRANS, signed like the total. Parts, labour and
        ' supplies appear only in Total and in the offsets below.
        SysVar.TTransTable.PutDouble("Pst", aAmt(3) * nSign)
        SysVar.TTransTable.PutDouble("Gst", aAmt(4) * nSign)
        SysVar.TTransTable.PutDouble("OtherTax1", aAmt(5) * nSign)
        SysVar.TTransTable.PutDouble("OtherTax2", aAmt(6) * nSign)
        SysVar.TTransTable.PutDouble("Total", nTot * nSign)
        SysVar.TTransTable.PutDouble("Deductible", 0)
        SysVar.TTransTable.PutBoolean("DedPay", False)
        SysVar.TTransTable.PutString("PayType", " ")
        SysVar.TTransTable.PutString("CheqNo", " ")
        SysVar.TTransTable.PutBoolean("ReOpen", False)
        ' Notes are cut to their first 60 characters.
        SysVar.TTransTable.PutString("Notes", Mid(txtNotes.Text.Trim, 1, 60))
        SysVar.TTransTable.PutString("UserId", SysVar.iUserId.ToString.Trim)
        SysVar.TTransTable.PutDateTime("ChgDate", Now)
        SysVar.TTransTable.Post()
        SysVar.TTransTable.Unlock(SysVar.TTransTable.CurrentRow.RowId)
        For i As Integer = 0 To 6
            ' Each nonzero line posts an offset of the opposite sign. A debit of 100 on parts
            ' posts -100, and a credit posts +100.
            If aAmt(i) <> 0 Then DBFOpen.PostOffset(cCust, nTrans, nInvNum, aAmt(i) * -nSign, cTrType, aLine(i))
        Next
        ' The customer's credit limit is refreshed only when the invoice carried a customer code.
        If cCust.Length > 0 Then SysFunc.UpdateCreditLimit(cCust)
        SysVar.iDispArList = True
        ' Returns the new transaction number to the caller with OK. iDispArList is raised
        ' alongside it.
        SysVar.iRetVal = CStr(nTrans)
        DialogResult = Windows.Forms.DialogResult.OK
    End Sub
End Class
