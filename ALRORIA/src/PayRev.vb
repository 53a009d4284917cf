''' <summary>
''' Reverses a customer payment (the receivables counterpart of ApRev): its invoice lines (TRANS of
''' the payment's TransNo) go, each invoice's paid and outstanding amounts are worked out again, the
''' offsets are reversed at the post date, a deposit used by the payment is put back on file and
''' an over-payment deposit it made is taken off, then the receipt (CASH) goes.
''' </summary>
Public Class PayRev
    Inherits PayHist

    Public Sub New(Optional ByVal cC As String = "")
        MyBase.New(cC)
        Text = "Reverse Customer Payment"
        txtSchCustCode.ReadOnly = False
        btnReverse.Visible = True
    End Sub

    ' A cash sale has no customer code: the screen, its code fixed blank, lists the cash sales' payments.
    Private Sub PayRev_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If txtSchCustCode.ReadOnly Then LoadData()
    End Sub

    Private Sub btnReverse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReverse.Click
        Dim nTrans As Long = CurTrans()
        If nTrans = 0 OrElse Not SysFunc.ScrAccess(SysVar.AR_MAINTENANCE, "W") Then Exit Sub
        If MsgBox("Are you Sure you want to reverse the highlighted Payment?", MsgBoxStyle.YesNo, "Reverse Customer Payment") <> MsgBoxResult.Yes Then Exit Sub
        If Not SysVar.TCashTable.Find("TRANSNO:" & nTrans, "CASH_TRANSNO", False, False) Then Exit Sub
        If Not DBFOpen.LockRecord(SysVar.TCashTable, "Customer Payment Record") Then
            MsgBox("Payment Record locked by Another User. CANNOT Reverse until lock released from the other users!", MsgBoxStyle.Critical, "Reverse Customer Payment")
            Exit Sub
        End If
        Cursor.Current = Cursors.WaitCursor
        Dim cCustId As String = DBFOpen.GetStrData(SysVar.TCashTable, "Cust_Id").ToString.Trim.ToUpper
        Dim cCheq As String = DBFOpen.GetStrData(SysVar.TCashTable, "CheqNo").ToString.Trim
        Dim nAmount As Double = DBFOpen.GetDoubleData(SysVar.TCashTable, "Amount")
        Dim nDepInc As Double = DBFOpen.GetDoubleData(SysVar.TCashTable, "DepInc")
        Dim nPaid As Double = 0
        Dim aInv As New List(Of Long)
        Dim nInv As Long
        Do While SysVar.TTransTable.Find("TRANSNO:" & nTrans, "TRANS_TRANSNO", False, False)
            If Not DBFOpen.LockRecord(SysVar.TTransTable, "Invoice Transaction Record") Then Continue Do
            nInv = DBFOpen.GetInt64Data(SysVar.TTransTable, "Invoice")
            nPaid -= DBFOpen.GetDoubleData(SysVar.TTransTable, "Total")
            DBFOpen.PostOffset(cCustId, nTrans, nInv, DBFOpen.GetDoubleData(SysVar.TTransTable, "Total"), "P", "PAYMENT")
            SysVar.TTransTable.Delete()
            SysVar.TTransTable.Post()
            If Not aInv.Contains(nInv) Then aInv.Add(nInv)
        Loop
        For Each nInv In aInv
            SysFunc.PostInvoiceBalanceAmt(nInv, SysVar.dPostDate, False)
        Next
        ' The deposit the payment used goes back on file as a deposit of its own.
        If nDepInc > 0 Then
            SysVar.TDepositTable.Insert()
            SysVar.TDepositTable.PutInt64("DepId", SysFunc.ReturnNextDepId())
            SysVar.TDepositTable.PutString("Cust_Id", cCustId)
            SysVar.TDepositTable.PutBoolean("ZeroBal", False)
            SysVar.TDepositTable.PutDouble("Amount", nDepInc)
            SysVar.TDepositTable.PutDouble("Applied", 0.0)
            SysVar.TDepositTable.PutDouble("Balance", nDepInc)
            SysVar.TDepositTable.PutString("Cheq", cCheq)
            SysVar.TDepositTable.PutString("PayType", DBFOpen.GetStrData(SysVar.TCashTable, "PayType").ToString.Trim)
            SysVar.TDepositTable.PutString("Notes", "Deposit returned - Payment # " & nTrans & " Reversed")
            SysVar.TDepositTable.PutDateTime("DepDate", SysVar.dPostDate.Date)
            SysVar.TDepositTable.PutString("UserId", SysVar.iUserId.ToString.Trim)
            SysVar.TDepositTable.PutDateTime("ChgDate", Now)
            SysVar.TDepositTable.Post()
            SysVar.TDepositTable.Unlock(SysVar.TDepositTable.CurrentRow.RowId)
        End If
        ' What the payment left over went to a deposit; it goes too while none of it is applied.
        Dim nOver As Double = Math.Round(nAmount - nPaid, 2)
        If nOver > 0 Then
            Dim dt As DataTable = EditTable.SqlTable("SELECT DEPID FROM DEPOSIT WHERE CUST_ID = @P AND CHEQ = @C AND APPLIED = 0 AND ABS(AMOUNT - @A) < 0.005 ORDER BY DEPID DESC", "@P", cCustId, "@C", cCheq, "@A", nOver)
            If dt.Rows.Count > 0 AndAlso SysVar.TDepositTable.Find("DEPID:" & CLng(dt.Rows(0)(0)), "DEPOSIT_DEPID", False, False) AndAlso DBFOpen.LockRecord(SysVar.TDepositTable, "Customer Deposits Record") Then
                SysVar.TDepositTable.Delete()
                SysVar.TDepositTable.Post()
            Else
                MsgBox("The Deposit of " & Format(nOver, "$###,###,##0.00") & " made from this Payment is already applied. It stays on file.", MsgBoxStyle.Information, "Reverse Customer Payment")
            End If
        End If
        SysVar.TCashTable.Find("TRANSNO:" & nTrans, "CASH_TRANSNO", False, False)
        SysVar.TCashTable.Delete()
        SysVar.TCashTable.Post()
        If cCustId.Length > 0 Then SysFunc.UpdateCreditLimit(cCustId)
        SysVar.iDispArList = True
        Cursor.Current = Cursors.Default
        MsgBox("Payment Reversed", MsgBoxStyle.OkOnly, "Reverse Customer Payment")
        LoadData()
    End Sub
End Class
