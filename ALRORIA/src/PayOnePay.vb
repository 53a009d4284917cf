' A dialog that records one payment against a single payable, chosen by the id passed to its
' constructor. On load it finds that payable and takes its outstanding balance as both the default
' amount and the upper limit for the amount entered. It then fills the payment type list. Posting
' writes a payment row and a payment detail row that share one transaction number. It then adds
' the amount to the payable's paid total and either recomputes the outstanding balance or marks
' the payable paid. The caller learns the outcome from DialogResult: OK after a post, No after
' Exit.
Imports System.ComponentModel

Public Class PayOnePay
    Dim nPayId As Int64
    ''' <summary>
    ''' Outstanding balance read once on load; both the Validating handler and btnPost_Click compare
    ''' the entered amount against this stored value, not a fresh read.
    ''' </summary>
    Dim nPayAmt As Double

    Sub New()
        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
    End Sub

    ''' <summary>
    ''' The id must be set here, before Load runs, because Load uses it to find the payable.
    ''' </summary>
    Friend Sub New(ByVal nP As Int64)
        Me.New()

        nPayId = nP
    End Sub

    ''' <summary>
    ''' Fills the combo in PAYTYPE_PAYTYPE index order and preselects the entry whose trimmed,
    ''' upper-cased name is CHEQUE; with several matches the last one wins, and with none the first
    ''' entry is selected.
    ''' </summary>
    Private Sub LoadPayType()
        Dim hPay As Int64 = 0
        Dim iCtr As Int64 = 0


        TPayTypeTable.ActiveIndex = "PAYTYPE_PAYTYPE"
        TPayTypeTable.First()

        While Not TPayTypeTable.EndOfTable
            If GetStrData(TPayTypeTable, "PayType").ToString.Trim.ToUpper = "CHEQUE" Then
                hPay = iCtr

            End If

            CmbPayType.Items.Add(GetStrData(TPayTypeTable, "PayType").ToString)

            ' iCtr counts rows in the order they are added, so it equals each entry's index in the
            ' combo.
            iCtr += 1
            TPayTypeTable.Next()
        End While

        CmbPayType.SelectedIndex = CInt(hPay)

        hPay = 0
        iCtr = 0

    End Sub

    Private Sub PayOnePay_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Clears the per-payable state when the dialog closes.
        nPayAmt = 0
        nPayId = Nothing

        GC.Collect()

    End Sub

    Private Sub PayOnePay_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ToolTip.SetToolTip(CmbPayType, "Select Type of Payment")
        ToolTip.SetToolTip(txtNotes, "Enter comments regarding this payment")
        ToolTip.SetToolTip(C1DCheqDate, "Enter Date on the Cheque")
        ToolTip.SetToolTip(txtCheqNo, "Enter Cheque or Payment reference #")
        ToolTip.SetToolTip(C1DPayDate, "Enter Payment Date")
        ToolTip.SetToolTip(C1NAmount, "Enter Payment Amount")
        ToolTip.SetToolTip(btnPost, "Save and Post Payment entered")
        ToolTip.SetToolTip(BtnExit, "Close and Exit (Transaction will not be saved)")

        txtCheqNo.CharacterCasing = CharacterCasing.Upper

        ' Positions TPayableTable on the payable so the GetDoubleData reads below come from that
        ' record.
        TPayableTable.Find("PAYID:" & nPayId, "PAYABLE_PAYID", False, False)

        nPayAmt = GetDoubleData(TPayableTable, "OutStand")

        C1NAmount.Value = GetDoubleData(TPayableTable, "OutStand")
        C1DCheqDate.Value = System.DateTime.Now.Date
        C1DPayDate.Value = System.DateTime.Now.Date
        LoadPayType()

        Cursor.Current = Cursors.Default

    End Sub

    Private Sub PayOnePay_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' Enter is swallowed and turned into a Tab, so it moves focus to the next field.
        If e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Return) Then
            e.Handled = True
            SendKeys.Send("{Tab}")
        End If

    End Sub

    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Me.DialogResult = Windows.Forms.DialogResult.No

    End Sub

    Private Sub btnPost_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPost.Click
        Dim nPayEnt As Double = 0
        Dim nPayOut As Double = 0
        Dim nPayTot As Double = 0
        Dim hPay As Int64 = 0

        nPayEnt = CDbl(C1NAmount.Value)

        ' A zero, negative or over-balance amount leaves the form open with no message.
        If nPayEnt <= 0 Then Exit Sub
        If nPayEnt > nPayAmt Then Exit Sub

        ' nPayTot keeps the entered amount; nPayOut is reused below for the payable totals.
        nPayTot = nPayEnt

        If MsgBox("Post Payable Payment Entered?", MsgBoxStyle.YesNo, "Post Payable Payment") = MsgBoxResult.No Then
            Exit Sub

        End If

        Cursor.Current = Cursors.WaitCursor

        ' Get Total, Paid and Outstanding
        TPayableTable.Find("PAYID:" & nPayId, "PAYABLE_PAYID", True, False)

        ' Save Payment
        hPay = ReturnPayTransId()

        ' The transaction number hPay links this payment row to the detail row written next.
        TPayCashTable.Insert()
        TPayCashTable.PutString("Vendor", GetStrData(TPayableTable, "Vendor").ToString.Trim().ToUpper)

        ' An empty date field falls back to today, here and for the cheque and detail dates.
        If Not C1DPayDate.ValueIsDbNull Then
            TPayCashTable.PutDateTime("PayDate", CDate(C1DPayDate.Value))

        Else
            TPayCashTable.PutDateTime("PayDate", System.DateTime.Now.Date)

        End If

        If Not C1DCheqDate.ValueIsDbNull Then
            TPayCashTable.PutDateTime("CheqDate", CDate(C1DCheqDate.Value))

        Else
            TPayCashTable.PutDateTime("CheqDate", System.DateTime.Now.Date)

        End If

        TPayCashTable.PutString("PayType", CmbPayType.Text.ToString.ToUpper)
        TPayCashTable.PutInt64("PayTrans", hPay)
        TPayCashTable.PutString("CheqNo", txtCheqNo.Text.ToString.Trim.ToUpper)
        TPayCashTable.PutString("Notes", txtNotes.Text.ToString.Trim)
        TPayCashTable.PutDouble("Amount", CDbl(C1NAmount.Value))
        TPayCashTable.PutString("UserId", iUserId.ToString.Trim)
        TPayCashTable.PutDateTime("ChgDate", Now())
        TPayCashTable.Post()

        TPayCashTable.Unlock(TPayCashTable.CurrentRow.RowId)

        ' Save Payment Details
        nPayOut = nPayTot

        TPayDetTable.Insert()
        TPayDetTable.PutInt64("PayTrans", hPay)

        If Not C1DPayDate.ValueIsDbNull Then
            TPayDetTable.PutDateTime("PayDate", CDate(C1DPayDate.Value))

        Else
            TPayDetTable.PutDateTime("PayDate", System.DateTime.Now.Date)

        End If

        TPayDetTable.PutInt64("PayId", nPayId)
        TPayDetTable.PutString("InvoiceNum", GetStrData(TPayableTable, "InvoiceNum").ToString)
        TPayDetTable.PutDouble("Amount", nPayTot)
        TPayDetTable.PutString("Notes", txtNotes.Text.ToString.Trim)
        TPayDetTable.Post()

        TPayDetTable.Unlock(TPayDetTable.CurrentRow.RowId)

        ' The payable is only updated if it is found again and locked; otherwise the payment and
        ' detail rows stay posted with the payable unchanged.
        If TPayableTable.Find("PAYID:" & nPayId, "PAYABLE_PAYID", False, False) Then
            If LockRecord(TPayableTable, "Payable Record") Then
                ' Example: total 500, already paid 200, new payment 100 gives paid 300 and
                ' outstanding 500 - 300 = 200.
                nPayOut += GetDoubleData(TPayableTable, "Amt_Paid")

                TPayableTable.PutDouble("Amt_Paid", nPayOut)

                ' Reaching or passing the total caps the paid amount at the total. For example,
                ' total 500, paid 450 and a new payment of 80 give 530, stored as 500 with
                ' outstanding 0 and status PAID.
                If nPayOut >= GetDoubleData(TPayableTable, "Total") Then
                    nPayOut = GetDoubleData(TPayableTable, "Total")
                    TPayableTable.PutDouble("Amt_Paid", nPayOut)
                    TPayableTable.PutDouble("OutSTand", 0)
                    TPayableTable.PutString("Status", "PAID")

                Else
                    nPayOut = GetDoubleData(TPayableTable, "Total") - nPayOut
                    TPayableTable.PutDouble("OutStand", nPayOut)

                End If

                TPayableTable.Post()
                TPayableTable.Unlock(TPayableTable.CurrentRow.RowId)

            End If
        End If

        Cursor.Current = Cursors.Default
        ' OK is returned even when the payable update above was skipped.
        Me.DialogResult = Windows.Forms.DialogResult.OK

    End Sub

    Private Sub C1NAmount_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles C1NAmount.Validating
        ' Only amounts above the outstanding balance are corrected here, by resetting to that
        ' balance; zero or negative amounts pass and are rejected by btnPost_Click.
        If C1NAmount.Value > nPayAmt Then
            MsgBox("Payment Amount greater then Outstanding Amount", MsgBoxStyle.Critical, "Error in Payment Amount")
            C1NAmount.Value = nPayAmt

        End If

    End Sub

End Class
