' Lets a user pay a vendor's outstanding payable invoices: a vendor code, payment details and an
' amount are entered, the vendor's unpaid invoices are loaded into an in-memory table shown in the
' grid, and the amount is spread over them before posting. The form-level fields cVendCode,
' nToApply and nApplied hold the padded vendor key, the amount still unassigned and the amount
' assigned. Every apply handler (single row, double-click, all rows, direct edit) keeps those two
' totals and their labels in step. Load must run CreateInvTable before Distribute can fill dsPay,
' and EnableDisAble switches between the entry state and the applying state. Posting writes one
' payment header and one detail per applied row, then updates each invoice's paid amount,
' outstanding amount and status; the cheque button first renders a cheque from a layout file and
' then runs the same posting.
Imports C1.Win.C1FlexGrid
Imports C1.C1Preview
Imports C1.Win.C1TrueDBGrid


Public Class APPay
    ''' <summary>
    ''' Vendor key in the form the tables store it: trimmed, upper-cased and right-padded with
    ''' spaces to 20 characters, so it can be compared directly with the Vendor field and used in
    ''' index searches.
    ''' </summary>
    Dim cVendCode As String
    ''' <summary>
    ''' nToApply is the part of the payment amount not yet assigned to any invoice and nApplied the
    ''' part assigned; each apply handler adds to one what it takes from the other and rounds both
    ''' to cents afterwards.
    ''' </summary>
    Dim nApplied, nToApply As Double
    ''' <summary>
    ''' Holds the single PAYBAL table the grid is bound to; it is created once on load and only
    ''' cleared, never recreated, between payments.
    ''' </summary>
    Dim dsPay As DataSet

    ''' <summary>
    ''' Opens the vendor lookup seeded with the current text; the shared iStrData is reset first and
    ''' copied into the vendor box only when the dialog returns OK, so a cancelled lookup leaves the
    ''' box unchanged.
    ''' </summary>
    Private Sub LookVendor()
        iStrData = " "
        Dim cLook As New LookVend(txtVendor.Text.ToString)
        If cLook.ShowDialog() = Windows.Forms.DialogResult.OK Then
            txtVendor.Text = iStrData.ToString
        End If
        cLook.Dispose()
    End Sub

    ''' <summary>
    ''' Fills the pay-type list in PAYTYPE_PAYTYPE index order and preselects the entry whose
    ''' trimmed, upper-cased name is CHEQUE; if several match the last one wins, and if none matches
    ''' the first entry is selected.
    ''' </summary>
    Private Sub LoadPayType()
        Dim nRow As Long = 0, nCount As Long = 0

        TPayTypeTable.ActiveIndex = "PAYTYPE_PAYTYPE"
        TPayTypeTable.First()

        While Not TPayTypeTable.EndOfTable
            If GetStrData(TPayTypeTable, "PayType").ToString.Trim.ToUpper = "CHEQUE" Then
                nRow = nCount
            End If
            CmbPayType.Items.Add(GetStrData(TPayTypeTable, "PayType").ToString)
            nCount += 1
            TPayTypeTable.[Next]()
        End While

        CmbPayType.SelectedIndex = nRow

        nRow = 0
        nCount = 0
    End Sub

    ''' <summary>
    ''' Builds the PAYBAL table whose column positions the rest of the form relies on: 0 invoice
    ''' number, 1 invoice date, 2 total, 3 outstanding, 4 amount to apply, 5 due date, 6 payable id.
    ''' </summary>
    Private Sub CreateInvTable()
        Dim theTableInv As DataTable
        Dim theColumnInv As DataColumn

        theTableInv = New DataTable("PAYBAL")
        theColumnInv = New DataColumn()
        theColumnInv.DataType = System.Type.GetType("System.String")
        theColumnInv.ColumnName = "INVOICENUM"
        ' Only the invoice number is read-only; the apply column has to stay writable because
        ' partial payments are typed straight into it.
        theColumnInv.ReadOnly = True
        theColumnInv.Unique = False

        theTableInv.Columns.Add(theColumnInv)
        theColumnInv = New DataColumn()

        theColumnInv.DataType = System.Type.GetType("System.DateTime")
        theColumnInv.ColumnName = "INVDATE"
        theColumnInv.ReadOnly = False
        theColumnInv.Unique = False
        theTableInv.Columns.Add(theColumnInv)

        theColumnInv = New DataColumn()
        theColumnInv.DataType = System.Type.GetType("System.Double")
        theColumnInv.ColumnName = "TOTAL"
        theColumnInv.ReadOnly = False
        theColumnInv.Unique = False
        theTableInv.Columns.Add(theColumnInv)

        theColumnInv = New DataColumn()
        theColumnInv.DataType = System.Type.GetType("System.Double")
        theColumnInv.ColumnName = "OUTSTAND"
        theColumnInv.ReadOnly = False
        theColumnInv.Unique = False
        theTableInv.Columns.Add(theColumnInv)

        theColumnInv = New DataColumn()
        theColumnInv.DataType = System.Type.GetType("System.Double")
        theColumnInv.ColumnName = "APPLY"
        theColumnInv.ReadOnly = False
        theColumnInv.Unique = False
        theTableInv.Columns.Add(theColumnInv)

        theColumnInv = New DataColumn()
        theColumnInv.DataType = System.Type.GetType("System.Int64")
        theColumnInv.ColumnName = "PAYID"
        theColumnInv.ReadOnly = False
        theColumnInv.Unique = False
        theTableInv.Columns.Add(theColumnInv)

        theColumnInv = New DataColumn
        theColumnInv.DataType = System.Type.GetType("System.DateTime")
        theColumnInv.ColumnName = "DUEDATE"
        theColumnInv.ReadOnly = False
        theColumnInv.Unique = False
        theTableInv.Columns.Add(theColumnInv)

        ' The grid reads the payable's id from column 6, after the due date.
        theTableInv.Columns("DUEDATE").SetOrdinal(5)

        ' The dataset is created here and nowhere else, so LoadData, Cancel and Post only ever
        ' clear it.
        dsPay = New DataSet
        dsPay.Tables.Add(theTableInv)
        theColumnInv = Nothing

    End Sub

    ''' <summary>
    ''' Reloads the grid with the vendor's invoices in DUE status and returns True when at least one
    ''' row was added; when it returns False, the screen has been reset as it is on Cancel.
    ''' </summary>
    Private Function LoadData() As Boolean
        Dim nOwe, nInvAmt, nTotStock As Double, [cType] As String
        Dim dInvDate As Date, dDueDate, dDueTo As Date
        Dim nPayid As Long, nRec As Long
        Dim lValid As Boolean = True, lDate As Boolean, cInvNum As String, xView As DataRow
        Dim cStatus As String = "DUE "

        LoadData = False

        ' An empty due date turns off the date filter. Otherwise only invoices due on or before
        ' that day are taken, and invoices with no due date are always taken.
        If C1DDueDate.ValueIsDbNull Then
            lValid = False
        Else
            lValid = True
            dDueTo = C1DDueDate.Value
        End If

        nApplied = 0
        nToApply = 0
        ' The vendor code is rebuilt from the text box and padded to 20 characters, e.g. ABC
        ' becomes ABC followed by 17 spaces, to match the stored key the index search expects.
        cVendCode = txtVendor.Text.ToString.Trim.ToUpper
        If cVendCode.ToString.Trim.Length > 0 Then
            If cVendCode.ToString.Trim.Length < 20 Then
                cVendCode = cVendCode.ToString.Trim & Microsoft.VisualBasic.Space(20 - cVendCode.ToString.Trim.Length)
            End If
        End If

        nRec = 0
        ' cType holds the CheckCents text of zero; a row is added only when its outstanding
        ' balance formats to something else, so the test compares formatted cents rather than raw
        ' doubles.
        [cType] = Str(nApplied)
        [cType] = CheckCents([cType].ToString)
        dsPay.Clear()

        TPayableTable.ActiveIndex = "PAYABLE_VENDOR"

        ' The search positions on the first record for this vendor with status DUE in the
        ' PAYABLE_VENDOR index. The loop then walks forward and stops at the first record with
        ' another vendor or status, or at the end of the table.
        If TPayableTable.Find("VENDOR:" & PrepareStr(cVendCode.ToString) & ";STATUS:" & PrepareStr(cStatus.ToString), "PAYABLE_VENDOR", True, False) Then
            While GetStrData(TPayableTable, "Vendor").ToString = cVendCode.ToString And GetStrData(TPayableTable, "Status").ToString = "DUE " And Not TPayableTable.EndOfTable
                lDate = True
                ' dDueDate keeps the previous record's value when this one has no due date, which
                ' is why every later use of it repeats the same IsNull test.
                If Not TPayableTable.Get("DueDate").IsNull Then
                    dDueDate = TPayableTable.Get("DueDate").Value
                End If
                If lValid Then
                    If Not TPayableTable.Get("DueDate").IsNull Then
                        If dDueDate.Date > dDueTo.Date Then
                            lDate = False
                        End If
                    End If
                End If
                If lDate Then
                    nOwe = 0
                    nInvAmt = 0
                    ' The invoice date defaults to today when the record has none.
                    dInvDate = Date.Now.Date
                    nPayid = GetInt64Data(TPayableTable, "PayId")
                    nInvAmt = GetDoubleData(TPayableTable, "Total")
                    cInvNum = GetStrData(TPayableTable, "InvoiceNum").ToString
                    nOwe = nInvAmt
                    If Not TPayableTable.Get("InvDate").IsNull Then
                        dInvDate = TPayableTable.Get("InvDate").Value
                    End If
                    TPayDetTable.ActiveIndex = "PAYDET_PAYID"
                    ' Outstanding is the invoice total less every payment detail already posted
                    ' against the same payable id, rounded to cents after each subtraction; for
                    ' example 100.00 with details of 40.00 and 59.99 leaves 0.01.
                    If TPayDetTable.Find("PAYID:" & nPayid, "PAYDET_PAYID", False, False) Then
                        While GetInt64Data(TPayDetTable, "PayId") = nPayid And Not TPayDetTable.EndOfTable
                            nOwe -= GetDoubleData(TPayDetTable, "Amount")
                            nOwe = Math.Round(nOwe, 2)
                            TPayDetTable.[Next]()
                        End While
                    End If

                    ' The total shown in the label is summed before small remainders are zeroed,
                    ' so a 0.01 balance still counts there even though its row is dropped below.
                    nTotStock += nOwe
                    ' A positive remainder of one cent or less is treated as settled: it becomes
                    ' 0, formats the same as cType, and is not listed. Negative balances such as
                    ' credits are kept.
                    If nOwe > 0 And nOwe <= 0.01 Then
                        nOwe = 0
                    End If
                    If Not String.Equals(CheckCents(Str(nOwe).ToString).ToString, [cType].ToString) Then
                        xView = dsPay.Tables("PAYBAL").NewRow
                        xView("INVOICENUM") = cInvNum.ToString
                        xView("INVDATE") = dInvDate
                        xView("TOTAL") = nInvAmt
                        xView("OUTSTAND") = nOwe
                        xView("APPLY") = 0.0
                        xView("PAYID") = nPayid
                        ' The due-date cell stays DBNull when the payable has none.
                        If Not TPayableTable.Get("DueDate").IsNull Then
                            xView("DUEDATE") = dDueDate.Date
                        End If

                        dsPay.Tables("PAYBAL").Rows.Add(xView)
                        nRec += 1
                    End If
                End If
                TPayableTable.[Next]()
            End While
        End If

        ' The amount to apply starts as the whole payment amount with nothing applied yet; earlier
        ' apply values are gone because the table was cleared above.
        LblOwe.Text = "Total Outstanding: " & Format(nTotStock, "$###,###,##0.00")
        lblApply.Text = Format(C1NAmount.Value, "$###,###,##0.00")
        nToApply = C1NAmount.Value
        nApplied = 0
        lblApplied.Text = "$0.00"
        DbGPay.SetDataBinding(dsPay, "PAYBAL", True)
        DbGPay.Refresh()
        ' With no rows, the amount and labels are reset and focus moves to the pay type, and the
        ' result stays False so Distribute leaves the form in the entry state.
        If nRec = 0 Then
            MsgBox("No Outstanding Invoices from Vendor Selected", MsgBoxStyle.OkOnly, "Check for Outstanding Payable Invoices")
            C1NAmount.Value = 0
            dsPay.Clear()
            DbGPay.Refresh()
            LblOwe.Text = "Total Outstanding: "
            lblApply.Text = "$0.00"
            nToApply = 0
            nApplied = 0
            lblApplied.Text = "$0.00"
            lblVendor.ResetText()
            CmbPayType.Focus()
        Else
            LoadData = True
        End If

        nOwe = 0
        nInvAmt = 0
        nTotStock = 0
        [cType] = Nothing
        dInvDate = Nothing
        dDueDate = Nothing
        dDueTo = Nothing
        nPayid = 0
        nRec = 0
        lValid = False
        lDate = False
        xView = Nothing
        cInvNum = Nothing
        cStatus = Nothing
    End Function

    ''' <summary>
    ''' True puts the form in the entry state, with vendor, due date and amount editable and only
    ''' Distribute active. False locks those fields and enables the grid and the apply, post, cancel
    ''' and cheque buttons, so the amount cannot change while it is being spread.
    ''' </summary>
    Private Sub EnableDisAble(ByVal lAble As Boolean)
        txtVendor.Enabled = lAble
        C1DDueDate.Enabled = lAble
        C1NAmount.Enabled = lAble
        btnPost.Enabled = Not lAble
        btnCancel.Enabled = Not lAble
        btnPayOne.Enabled = Not lAble
        btnPayAll.Enabled = Not lAble
        btnCheque.Enabled = Not lAble
        DbGPay.Enabled = Not lAble
        btnDistribute.Enabled = lAble
    End Sub

    ''' <summary>
    ''' Releases the dataset and the print document when the form closes.
    ''' </summary>
    Private Sub APPay_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        dsPay.Dispose()
        Pdoc.Dispose()
        GC.Collect()
    End Sub

    ''' <summary>
    ''' Sets up a blank payment with today's dates in the entry state; CreateInvTable must run here
    ''' because every later handler uses dsPay.
    ''' </summary>
    Private Sub APPay_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        cVendCode = ""
        nApplied = 0
        nToApply = 0

        ToolTip.SetToolTip(txtVendor, "Enter Vendor Code Payment for. Press F5 or Double Click to Search")
        ToolTip.SetToolTip(CmbPayType, "Select Type of Payment")
        ToolTip.SetToolTip(txtNotes, "Enter comments regarding this payment")
        ToolTip.SetToolTip(C1DCheqDate, "Enter Date on the Cheque")
        ToolTip.SetToolTip(txtCheqNo, "Enter Cheque or Payment reference #")
        ToolTip.SetToolTip(C1DPayDate, "Enter Payment Date")
        ToolTip.SetToolTip(C1DDueDate, "Enter Due Date. Outstanding Payable Invoices Due on or before this date will be selected.")
        ToolTip.SetToolTip(C1NAmount, "Enter Payment Amount")
        ToolTip.SetToolTip(btnPayOne, "Apply Payment / Remove Payment on Selected outstanding Payable Invoice")
        ToolTip.SetToolTip(btnPayAll, "Distribute Payment to all Payables outstanding Balances from the oldest")
        ToolTip.SetToolTip(btnCancel, "Cancel this Vendor Payment and restart a new one")
        ToolTip.SetToolTip(btnPost, "Save and Post Payment entered")
        ToolTip.SetToolTip(btnDistribute, "Distribute Payment ($$) on outstanding Payable Invoices")
        ToolTip.SetToolTip(BtnExit, "Close and Exit A/P Payables Payment screen")
        ToolTip.SetToolTip(DbGPay, "Outstanding Payable Balances.  Enter Partial payment manually in Apply Column. Press Enter to Apply Payment.")

        txtVendor.CharacterCasing = CharacterCasing.Upper
        txtCheqNo.CharacterCasing = CharacterCasing.Upper

        C1NAmount.Value = 0

        C1DCheqDate.Value = Date.Now.Date
        C1DPayDate.Value = Date.Now.Date
        ' With the due date defaulting to today, Distribute lists only invoices due up to today,
        ' plus those with no due date, unless the user changes it.
        C1DDueDate.Value = Date.Now.Date

        EnableDisAble(True)

        LoadPayType()

        CreateInvTable()
        Cursor.Current = Cursors.Default
    End Sub


    ''' <summary>
    ''' Enter is swallowed and replaced by a Tab keystroke, so it moves focus to the next control.
    ''' </summary>
    Private Sub APPay_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Me.KeyPress
        If e.KeyChar = Chr(13) Then
            e.Handled = True
            SendKeys.Send("{Tab}")
        End If
    End Sub


    ''' <summary>
    ''' Throws away everything applied in the grid without writing to any table and returns to the
    ''' entry state.
    ''' </summary>
    Private Sub btnCancel_Click(sender As System.Object, e As System.EventArgs) Handles btnCancel.Click
        EnableDisAble(True)
        C1NAmount.Value = 0
        dsPay.Clear()
        DbGPay.Refresh()
        LblOwe.Text = "Total Outstanding: "
        lblApply.Text = "$0.00"
        nToApply = 0
        nApplied = 0
        lblApplied.Text = "$0.00"
        lblVendor.ResetText()

        txtVendor.Focus()
    End Sub

    ''' <summary>
    ''' A zero amount is refused; otherwise the invoices are reloaded and the form enters the
    ''' applying state only if LoadData found rows.
    ''' </summary>
    Private Sub btnDistribute_Click(sender As System.Object, e As System.EventArgs) Handles btnDistribute.Click

        If Not C1NAmount.Value = 0 Then
            LblOwe.Text = "Total Outstanding:"
            lblApplied.ResetText()
            lblApply.ResetText()
            If LoadData() Then
                EnableDisAble(False)
            Else
                EnableDisAble(True)
            End If
        Else
            MsgBox("Please Enter Amount to Apply (Distribute)", vbCritical, "Distribute Payable Payment")
        End If

    End Sub

    Private Sub BtnExit_Click(sender As System.Object, e As System.EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Redistributes from scratch: every apply cell is zeroed, the full amount becomes available
    ''' again, and rows are filled in grid order until the money runs out.
    ''' </summary>
    Private Sub btnPayAll_Click(sender As System.Object, e As System.EventArgs) Handles btnPayAll.Click
        Dim nRec As Integer = DbGPay.Splits(0).Rows.Count
        Dim nCount As Integer = 0
        Dim nAmt As Double = 0

        ' nRec becomes the last row index, or -1 for an empty grid, in which case nothing is
        ' changed.
        nRec -= 1
        If nRec >= 0 And Not C1NAmount.Value = 0 Then
            For nCount = 0 To nRec
                ' DbGPay(row, 4) is the apply column; Update pushes each edit into the bound
                ' table.
                DbGPay(nCount, 4) = 0
                DbGPay.Update()
            Next
            lblApply.Text = Format(C1NAmount.Value, "$###,###,##0.00")
            nToApply = C1NAmount.Value
            nApplied = 0
            lblApplied.Text = "$0.00"
            For nCount = 0 To nRec
                nAmt = DbGPay(nCount, 3)
                ' Rows with nothing outstanding are skipped. A row that fits is paid in full, and
                ' the first row that does not fit gets the remainder and ends the loop. Example:
                ' amount 150 with outstanding 100 then 80 applies 100 and 50, leaving 0. A
                ' negative outstanding always fits, so it is applied and raises the amount left.
                If Not nAmt = 0 Then
                    If nAmt <= nToApply Then
                        DbGPay(nCount, 4) = nAmt
                        nToApply -= nAmt
                        nApplied += nAmt
                        DbGPay.Update()
                    Else
                        DbGPay(nCount, 4) = nToApply
                        nApplied += nToApply
                        nToApply = 0
                        DbGPay.Update()
                        Exit For
                    End If
                End If
                If nToApply = 0 Then
                    Exit For
                End If
            Next
            ' Rounding to cents removes floating-point residue from the repeated additions and
            ' subtractions.
            nToApply = Math.Round(nToApply, 2)
            nApplied = Math.Round(nApplied, 2)
            lblApply.Text = Format(nToApply, "$###,###,##0.00")
            lblApply.Refresh()
            lblApplied.Text = Format(nApplied, "$###,###,##0.00")
            lblApplied.Refresh()
        End If
        nRec = 0
        nCount = 0
        nAmt = 0
    End Sub

    ''' <summary>
    ''' Toggles the current row. An unapplied row gets its outstanding amount or whatever is left,
    ''' whichever is smaller; an applied row is cleared and its amount returned to what is left.
    ''' </summary>
    Private Sub btnPayOne_Click(sender As System.Object, e As System.EventArgs) Handles btnPayOne.Click
        Dim nAbs As Double
        If Not C1NAmount.Value = 0 Then
            ' Bookmark is the current grid row; when it is negative no row changes and only the
            ' labels are refreshed.
            If DbGPay.Bookmark >= 0 Then
                nAbs = DbGPay(DbGPay.Bookmark, 3)
                If CDbl(DbGPay(DbGPay.Bookmark, 4)) = 0 Then
                    ' Example: outstanding 80 with 50 left applies 50 and leaves 0. With 0 left,
                    ' the row gets 0 and so still counts as unapplied.
                    If nAbs <= nToApply Then
                        DbGPay(DbGPay.Bookmark, 4) = nAbs
                        nToApply -= nAbs
                        nApplied += nAbs
                        DbGPay.Update()
                    Else
                        DbGPay(DbGPay.Bookmark, 4) = nToApply
                        nApplied += nToApply
                        nToApply = 0
                        DbGPay.Update()
                    End If
                Else
                    ' Clearing uses the amount in the apply cell, which may be a partial amount
                    ' typed by hand.
                    nAbs = DbGPay(DbGPay.Bookmark, 4)
                    DbGPay(DbGPay.Bookmark, 4) = 0
                    nToApply += nAbs
                    nApplied -= nAbs
                    DbGPay.Update()
                End If
                nAbs = 0
            End If
            nToApply = Math.Round(nToApply, 2)
            nApplied = Math.Round(nApplied, 2)
            lblApply.Text = Format(nToApply, "$###,###,##0.00")
            lblApply.Refresh()
            lblApplied.Text = Format(nApplied, "$###,###,##0.00")
            lblApplied.Refresh()
            DbGPay.Focus()
        Else
            MsgBox("No Payment Amount entered! Please Enter amount of Payment", vbCritical, "Total Payment Amount")
        End If
    End Sub

    ''' <summary>
    ''' Checks that the applied amounts add up to the payment, then writes the payment and updates
    ''' each paid invoice; nothing is written if the totals differ or the user answers No.
    ''' </summary>
    Private Sub btnPost_Click(sender As System.Object, e As System.EventArgs) Handles btnPost.Click
        Dim nRec As Integer = DbGPay.Splits(0).Rows.Count, nAbs, nAmount As Double
        Dim nCount As Integer = 0, nTotAmt As Double = 0
        Dim cTot, cPayAmt As String

        nRec -= 1
        If nRec >= 0 And Not C1NAmount.Value = 0 Then
            ' The applied total is rebuilt from the grid rather than taken from nApplied, so
            ' amounts typed by hand are counted too.
            For nCount = 0 To nRec
                nTotAmt += DbGPay(nCount, 4)
                nTotAmt = Math.Round(nTotAmt, 2)
            Next
            nToApply = C1NAmount.Value - nTotAmt
            nApplied = nTotAmt
            lblApply.Text = Format(nToApply, "$###,###,##0.00")
            lblApply.Refresh()
            lblApplied.Text = Format(nApplied, "$###,###,##0.00")
            lblApplied.Refresh()
            cTot = Str(nTotAmt)
            cPayAmt = Str(C1NAmount.Value)
            cTot = CheckCents(cTot.ToString)
            cPayAmt = CheckCents(cPayAmt.ToString)

            ' Both totals go through Str and CheckCents and are compared as text; for example, a
            ' 500.00 payment with 300.00 and 150.00 applied is refused.
            If Not String.Equals(cTot.ToString, cPayAmt.ToString) Then
                MsgBox("Can NOT Post - Payment and distribution amount do not Balance", vbCritical, "Payment and Amount distrubuted Validation")
                Exit Sub
            End If
            If MsgBox("Post Payable Payment Entered?", vbYesNo, "Post Payable Payment") = vbNo Then
                Exit Sub
            End If
            Cursor.Current = Cursors.WaitCursor
            Dim nReturn As Boolean = True, nPayT As Long
            ' One transaction id links the payment header written next to all of its detail rows.
            nPayT = ReturnPayTransId()
            ' The loop body runs once, because nReturn is set False at its end.
            While nReturn
                TPayCashTable.Insert()
                ' The stored vendor is trimmed, unlike the padded cVendCode used for index
                ' searches.
                TPayCashTable.PutString("Vendor", cVendCode.ToString.Trim.ToUpper)
                ' An empty payment date or cheque date is stored as today.
                If Not C1DPayDate.ValueIsDbNull Then
                    TPayCashTable.PutDateTime("PayDate", C1DPayDate.Value)
                Else
                    TPayCashTable.PutDateTime("PayDate", Date.Now.Date)
                End If
                If Not C1DCheqDate.ValueIsDbNull Then
                    TPayCashTable.PutDateTime("CheqDate", C1DCheqDate.Value)
                Else
                    TPayCashTable.PutDateTime("CheqDate", Date.Now.Date)
                End If
                TPayCashTable.PutString("PayType", CmbPayType.Text.ToString.ToUpper)
                TPayCashTable.PutInt64("PayTrans", nPayT)
                TPayCashTable.PutString("CheqNo", txtCheqNo.Text.ToString.Trim.ToUpper)
                TPayCashTable.PutString("Notes", txtNotes.Text.ToString.Trim)
                TPayCashTable.PutDouble("Amount", C1NAmount.Value)
                TPayCashTable.PutString("UserId", iUserId.ToString.Trim)
                TPayCashTable.PutDateTime("ChgDate", Now)
                TPayCashTable.Post()
                ' Each inserted record is posted and then unlocked by its row id.
                TPayCashTable.Unlock(TPayCashTable.CurrentRow.RowId)

                For nCount = 0 To nRec
                    nAmount = DbGPay(nCount, 4)
                    If Not nAmount = 0 Then
                        nAbs = nAmount
                        ' The detail is inserted before the invoice is updated, because the paid
                        ' total read back below has to include it.
                        TPayDetTable.Insert()
                        TPayDetTable.PutInt64("PayTrans", nPayT)
                        If Not C1DPayDate.ValueIsDbNull Then
                            TPayDetTable.PutDateTime("PayDate", C1DPayDate.Value)
                        Else
                            TPayDetTable.PutDateTime("PayDate", Date.Now.Date)
                        End If
                        TPayDetTable.PutInt64("PayId", DbGPay(nCount, 6))
                        TPayDetTable.PutString("InvoiceNum", DbGPay(nCount, 0))
                        TPayDetTable.PutDouble("Amount", nAmount)
                        TPayDetTable.PutString("Notes", txtNotes.Text.ToString.Trim)
                        TPayDetTable.Post()
                        TPayDetTable.Unlock(TPayDetTable.CurrentRow.RowId)

                        ' The invoice is found by the payable id in column 6 and is updated only
                        ' when LockRecord succeeds.
                        If TPayableTable.Find("PAYID:" & Val(DbGPay(nCount, 6)), "PAYABLE_PAYID", False, False) Then
                            If LockRecord(TPayableTable, "Payable Invoice Record") Then
                                ' Amt_Paid is recomputed from all details for the invoice rather
                                ' than incremented. Example: total 500 with 200 paid before and
                                ' 300 now gives 500, which is capped at the total, sets
                                ' outstanding to 0 and status to PAID so later loads skip it;
                                ' applying 100 instead leaves 200 outstanding and the status
                                ' unchanged.
                                nAbs = ReturnTotPayablePaid(Val(DbGPay(nCount, 6)))
                                nAbs = Math.Round(nAbs, 2)
                                TPayableTable.PutDouble("Amt_Paid", nAbs)
                                If nAbs >= GetDoubleData(TPayableTable, "Total") Then
                                    nAbs = GetDoubleData(TPayableTable, "Total")
                                    TPayableTable.PutDouble("Amt_Paid", nAbs)
                                    TPayableTable.PutDouble("OutSTand", 0.0)
                                    TPayableTable.PutString("Status", "PAID")
                                Else
                                    nAbs = GetDoubleData(TPayableTable, "Total") - nAbs
                                    TPayableTable.PutDouble("OutStand", nAbs)
                                End If
                                TPayableTable.Post()
                                TPayableTable.Unlock(TPayableTable.CurrentRow.RowId)
                            End If
                        End If
                    End If
                Next
                nReturn = False
            End While
            ' Printing the payment list is offered after posting, using the new transaction id.
            If MsgBox("Print Payment List?", vbYesNo, "Print Payment List") = vbYes Then
                Dim PDis As New PrApRec(nPayT)
                PDis.ShowDialog(Me)
                PDis.Dispose()
            End If
            ' The form is then reset as on Cancel, ready for the next payment.
            Windows.Forms.Cursor.Current = Cursors.Default
            EnableDisAble(True)
            C1NAmount.Value = 0
            dsPay.Clear()
            DbGPay.Refresh()
            LblOwe.Text = "Total Outstanding: "
            lblApply.Text = "$0.00"
            nToApply = 0
            nApplied = 0
            lblApplied.Text = "$0.00"
            lblVendor.ResetText()

            txtVendor.Focus()
        End If
        nRec = 0
        nCount = 0
        nTotAmt = 0
        nAbs = 0
        cPayAmt = Nothing
    End Sub

    ''' <summary>
    ''' Sums every payment detail amount stored for the given payable id by walking the PAYDET_PAYID
    ''' index from the first match, and returns 0 when there are none. It switches TPayDetTable's
    ''' active index, and it leaves the sum unrounded for the caller to round.
    ''' </summary>
    Private Function ReturnTotPayablePaid(ByVal nId As Long) As Double
        Dim nTot As Double = 0
        TPayDetTable.ActiveIndex = "PAYDET_PAYID"
        If TPayDetTable.Find("PAYID:" & nId, "PAYDET_PAYID", False, False) Then
            While GetInt64Data(TPayDetTable, "PayId") = nId And Not TPayDetTable.EndOfTable
                nTot += GetDoubleData(TPayDetTable, "Amount")
                TPayDetTable.[Next]()
            End While
        End If
        ReturnTotPayablePaid = nTot
        nTot = 0
    End Function


    ''' <summary>
    ''' Same toggle as btnPayOne_Click for the row at the current bookmark, except that focus is not
    ''' moved back to the grid.
    ''' </summary>
    Private Sub DbGPay_DoubleClick(sender As System.Object, e As System.EventArgs) Handles DbGPay.DoubleClick
        Dim nAbs As Double

        If Not C1NAmount.Value = 0 Then

            If DbGPay.Bookmark >= 0 Then
                nAbs = DbGPay(DbGPay.Bookmark, 3)
                If CDbl(DbGPay(DbGPay.Bookmark, 4)) = 0 Then
                    If nAbs <= nToApply Then
                        DbGPay(DbGPay.Bookmark, 4) = nAbs
                        nToApply -= nAbs
                        nApplied += nAbs
                        DbGPay.Update()
                    Else
                        DbGPay(DbGPay.Bookmark, 4) = nToApply
                        nApplied += nToApply
                        nToApply = 0
                        DbGPay.Update()
                    End If
                Else
                    nAbs = DbGPay(DbGPay.Bookmark, 4)
                    DbGPay(DbGPay.Bookmark, 4) = 0
                    nToApply += nAbs
                    nApplied -= nAbs
                    DbGPay.Update()
                End If
                nAbs = 0
            End If
            nToApply = Math.Round(nToApply, 2)
            nApplied = Math.Round(nApplied, 2)
            lblApply.Text = Format(nToApply, "$###,###,##0.00")
            lblApply.Refresh()
            lblApplied.Text = Format(nApplied, "$###,###,##0.00")
            lblApplied.Refresh()
        Else
            MsgBox("No Payment Amount entered! Please Enter amount of Payment", vbCritical, "Total Payable Payment Amount")
        End If
    End Sub

    ''' <summary>
    ''' Validates a typed apply amount before the grid accepts it and moves the difference between
    ''' the applied and remaining totals; cancelling keeps the old value. Every edit is refused
    ''' while the payment amount is zero.
    ''' </summary>
    Private Sub DbGPay_BeforeColUpdate(sender As System.Object, e As C1.Win.C1TrueDBGrid.BeforeColUpdateEventArgs) Handles DbGPay.BeforeColUpdate
        Dim nOrig, nLoan, nAmt As Double

        ' nOrig is the value before the edit and nLoan the new one; only the change nLoan - nOrig
        ' is moved, so an amount already on the row is not counted twice.
        nOrig = e.OldValue

        If Not C1NAmount.Value = 0 Then

            If DbGPay.Bookmark >= 0 Then
                nAmt = DbGPay(DbGPay.Bookmark, 3)
                nLoan = e.Column.DataColumn.Value

                ' Entering 0 hands the whole old amount back to what is left.
                If nLoan = 0 Then
                    nToApply += nOrig
                    nApplied -= nOrig
                ElseIf nLoan < 0 And nAmt < 0 Then '*** both negitive numbers ***
                    If nLoan < nAmt Then
                        MsgBox("Amount Entered greater then Amount Outstanding!", vbCritical, "Amount Entered Validation")
                        e.Cancel = True
                    ElseIf nLoan > nToApply + nOrig Then
                        MsgBox("Amount Entered greater then Amount left to apply!", vbCritical, "Amount Entered Validation")
                        e.Cancel = True
                    Else
                        nToApply -= nLoan - nOrig
                        nApplied += nLoan - nOrig
                    End If
                Else
                    ' For a normal balance, the entry may exceed neither the outstanding amount
                    ' nor what is left plus the old value. Example: outstanding 200, old value 30
                    ' and 50 left allow at most 80; entering 70 moves 40 and leaves 10.
                    If nLoan > nAmt Then
                        MsgBox("Amount Entered greater then Amount Outstanding!", vbCritical, "Amount Entered Validation")
                        e.Cancel = True
                    ElseIf nLoan > nToApply + nOrig Then
                        MsgBox("Amount Entered greater then Amount left to apply!", vbCritical, "Amount Entered Validation")
                        e.Cancel = True
                    Else
                        nToApply -= nLoan - nOrig
                        nApplied += nLoan - nOrig
                    End If
                End If
                nLoan = 0
                nAmt = 0
            End If
            nToApply = Math.Round(nToApply, 2)
            nApplied = Math.Round(nApplied, 2)
            lblApply.Text = Format(nToApply, "$###,###,##0.00")
            lblApply.Refresh()
            lblApplied.Text = Format(nApplied, "$###,###,##0.00")
            lblApplied.Refresh()
        Else
            e.Cancel = True
        End If
    End Sub

    ''' <summary>
    ''' Double-click and F5 both open the vendor lookup.
    ''' </summary>
    Private Sub txtVendor_DoubleClick(sender As System.Object, e As System.EventArgs) Handles txtVendor.DoubleClick
        LookVendor()
    End Sub

    Private Sub txtVendor_KeyDown(sender As Object, e As KeyEventArgs) Handles txtVendor.KeyDown
        If e.KeyCode = Keys.F5 Then
            e.Handled = True
            LookVendor()
        End If
    End Sub

    ''' <summary>
    ''' Checks the typed vendor against the vendor table when focus leaves the box. On success it
    ''' sets cVendCode and shows the vendor's name and outstanding total; on failure it clears the
    ''' box. e.Cancel is never set, so focus moves on either way.
    ''' </summary>
    Private Sub txtVendor_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles txtVendor.Validating
        Dim cVendor As String

        cVendor = txtVendor.Text.ToString.Trim.ToUpper
        cVendCode = ""
        If cVendor.ToString.Trim.Length > 0 Then
            If cVendor.ToString.Length < 20 Then
                ' Padding to 20 characters through FillInSpace matches the stored vendor key.
                cVendor = FillInSpace(cVendor.ToString, 20)
            End If
            If Not TVendorTable.Find("VENDOR:" & PrepareStr(cVendor.ToString), "VENDOR_VENDOR", False, False) Then
                MsgBox("Vendor Code NOT on file!", vbCritical, "Vendor Code Validation")
                txtVendor.Clear()
            Else
                cVendCode = cVendor.ToString
                lblVendor.Text = GetStrData(TVendorTable, "Name").ToString.Trim
                CheckPayOut()
            End If
        Else
            MsgBox("Blank Vendor Code. Enter valid Vendor Code", vbCritical, "Vendor Code Validation")
        End If
        cVendor = Nothing
    End Sub

    ''' <summary>
    ''' Shows the vendor's total outstanding using the same selection and arithmetic as LoadData
    ''' (DUE status, due-date filter, total less posted details), but adds no grid rows.
    ''' </summary>
    Private Sub CheckPayOut()
        Dim nOwe, nTotStock As Double
        Dim dDueDate, dDueTo As Date
        Dim nPayid As Long
        Dim lValid As Boolean = True, lDate As Boolean
        Dim cStatus As String = "DUE "

        If C1DDueDate.ValueIsDbNull Then
            lValid = False
        Else
            lValid = True
            dDueTo = C1DDueDate.Value
        End If

        ' cVendCode is rebuilt from the text box itself, so this must run while the box holds the
        ' validated code.
        cVendCode = txtVendor.Text.ToString.Trim.ToUpper
        If cVendCode.ToString.Trim.Length > 0 Then
            If cVendCode.ToString.Trim.Length < 20 Then
                cVendCode = cVendCode.ToString.Trim & Microsoft.VisualBasic.Space(20 - cVendCode.Length)
            End If
        End If

        TPayableTable.ActiveIndex = "PAYABLE_VENDOR"

        If TPayableTable.Find("VENDOR:" & PrepareStr(cVendCode.ToString) & ";STATUS:" & PrepareStr(cStatus.ToString), "PAYABLE_VENDOR", True, False) Then
            While GetStrData(TPayableTable, "Vendor") = cVendCode.ToString And GetStrData(TPayableTable, "Status") = "DUE " And Not TPayableTable.EndOfTable
                lDate = True
                If Not TPayableTable.Get("DueDate").IsNull Then
                    dDueDate = TPayableTable.Get("DueDate").Value
                End If
                If lValid Then
                    If Not TPayableTable.Get("DueDate").IsNull Then
                        If dDueDate.Date > dDueTo.Date Then
                            lDate = False
                        End If
                    End If
                End If
                If lDate Then
                    nOwe = 0
                    nPayid = GetInt64Data(TPayableTable, "PayId")
                    nOwe = GetDoubleData(TPayableTable, "Total")

                    TPayDetTable.ActiveIndex = "PAYDET_PAYID"
                    If TPayDetTable.Find("PAYID:" & nPayid, "PAYDET_PAYID", False, False) Then
                        While GetInt64Data(TPayDetTable, "PayId") = nPayid And Not TPayDetTable.EndOfTable
                            nOwe -= GetDoubleData(TPayDetTable, "Amount")
                            nOwe = Math.Round(nOwe, 2)
                            TPayDetTable.[Next]()
                        End While
                    End If
                    nTotStock += nOwe
                End If
                TPayableTable.[Next]()
            End While
        End If

        LblOwe.Text = "Total Outstanding: " & Format(nTotStock, "$###,###,##0.00")
        LblOwe.Refresh()
        nOwe = 0
        nTotStock = 0
        dDueDate = Nothing
        dDueTo = Nothing
        nPayid = 0
        lValid = False
        lDate = False
        cStatus = Nothing
    End Sub



    ''' <summary>
    ''' Lists the applied invoices twice, in two identical tables placed at two heights on the
    ''' cheque page. Each table has a header row, then a vendor line across all six columns, then
    ''' two invoices per row.
    ''' </summary>
    Private Sub PrintCheqDetail()
        Dim nCount As Integer = 0, nRow As Integer = 1, nOrig As Double, noPrint As Boolean = False

        Dim PGrid As New RenderTable(Pdoc)
        PGrid.CellStyle.Padding.All = "1mm"
        PGrid.Style.FontSize = 9
        PGrid.RowGroups(0, 6).Header = TableHeaderEnum.Page
        PGrid.Rows(0).Style.TextColor = Color.Black
        PGrid.Rows(0).Style.BackColor = Color.LightGray
        PGrid.Style.GridLines.All = LineDef.Default
        PGrid.Style.GridLines.Horz = LineDef.Default
        PGrid.Style.GridLines.Vert = LineDef.Default

        PGrid.Cells(0, 0).Text = "REFERENCE #"
        PGrid.Cells(0, 1).Text = "INVOICE DATE"
        PGrid.Cells(0, 2).Text = "AMOUNT PAID"
        PGrid.Cells(0, 3).Text = "REFERENCE #"
        PGrid.Cells(0, 4).Text = "INVOICE DATE"
        PGrid.Cells(0, 5).Text = "AMOUNT PAID"

        PGrid.Cols(2).SizingMode = TableSizingModeEnum.Auto
        PGrid.Cols(2).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Right
        PGrid.Cols(5).SizingMode = TableSizingModeEnum.Auto
        PGrid.Cols(5).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Right
        PGrid.Rows(0).Style.FontBold = True
        nCount = 0
        Dim [cDate] As String = ""

        Dim nRec As Integer = DbGPay.Splits(0).Rows.Count
        nRec -= 1

        If Not C1DCheqDate.ValueIsDbNull Then
            [cDate] = "Cheque Date: " & Format(C1DCheqDate.Value, "MMM dd, yyyy")
        End If
        PGrid.Cells(nRow, 0).SpanCols = 6
        PGrid.Cells(nRow, 0).Text = GetVendorName(cVendCode.ToString).ToString.Trim & "      Cheque Amount: " & Format(C1NAmount.Value, "$###,###,##0.00") & "      " & [cDate].ToString.Trim
        nRow += 1
        ' Rows with nothing applied, or whose payable id is not found, are left out. noPrint
        ' alternates between the left and right halves and the row advances only after the right
        ' half, so three invoices give A and B on one row and C alone on the next.
        For nCount = 0 To nRec
            nOrig = DbGPay(nCount, 4)
            If Not nOrig = 0 Then
                If TPayableTable.Find("PAYID:" & Val(DbGPay(nCount, 6)), "PAYABLE_PAYID", False, False) Then
                    If Not noPrint Then
                        PGrid.Cells(nRow, 0).Text = GetStrData(TPayableTable, "InvoiceNum").ToString.Trim
                        If Not TPayableTable.Get("InvDate").IsNull Then
                            PGrid.Cells(nRow, 1).Text = Format(TPayableTable.Get("InvDate").Value, "MMM dd, yyyy")
                        End If
                        PGrid.Cells(nRow, 2).Text = Format(nOrig, "$###,###,##0.00")
                        noPrint = True
                    Else
                        PGrid.Cells(nRow, 3).Text = GetStrData(TPayableTable, "InvoiceNum").ToString.Trim
                        If Not TPayableTable.Get("InvDate").IsNull Then
                            PGrid.Cells(nRow, 4).Text = Format(TPayableTable.Get("InvDate").Value, "MMM dd, yyyy")
                        End If
                        PGrid.Cells(nRow, 5).Text = Format(nOrig, "$###,###,##0.00")
                        nRow += 1
                        noPrint = False
                    End If
                End If
            End If
        Next

        ' The second table repeats the first with the same data; nRow and noPrint are reset so it
        ' starts again at row 1 on the left.
        Dim theGrid As New RenderTable(Pdoc)
        theGrid.CellStyle.Padding.All = "1mm"
        theGrid.Style.FontSize = 9
        theGrid.RowGroups(0, 6).Header = TableHeaderEnum.Page
        theGrid.Rows(0).Style.TextColor = Color.Black
        theGrid.Rows(0).Style.BackColor = Color.LightGray
        theGrid.Style.GridLines.All = LineDef.Default
        theGrid.Style.GridLines.Horz = LineDef.Default
        theGrid.Style.GridLines.Vert = LineDef.Default

        theGrid.Cells(0, 0).Text = "REFERENCE #"
        theGrid.Cells(0, 1).Text = "INVOICE DATE"
        theGrid.Cells(0, 2).Text = "AMOUNT PAID"
        theGrid.Cells(0, 3).Text = "REFERENCE #"
        theGrid.Cells(0, 4).Text = "INVOICE DATE"
        theGrid.Cells(0, 5).Text = "AMOUNT PAID"

        theGrid.Cols(2).SizingMode = TableSizingModeEnum.Auto
        theGrid.Cols(2).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Right
        theGrid.Cols(5).SizingMode = TableSizingModeEnum.Auto
        theGrid.Cols(5).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Right
        theGrid.Rows(0).Style.FontBold = True

        noPrint = False
        nRow = 1
        If Not C1DCheqDate.ValueIsDbNull Then
            [cDate] = "Cheque Date: " & Format(C1DCheqDate.Value, "MMM dd, yyyy")
        End If
        theGrid.Cells(nRow, 0).SpanCols = 6
        theGrid.Cells(nRow, 0).Text = GetVendorName(cVendCode.ToString).ToString.Trim & "      Cheque Amount: " & Format(C1NAmount.Value, "$###,###,##0.00") & "      " & [cDate].ToString.Trim
        nRow += 1
        For nCount = 0 To nRec
            nOrig = DbGPay(nCount, 4)
            If Not nOrig = 0 Then
                If TPayableTable.Find("PAYID:" & Val(DbGPay(nCount, 6)), "PAYABLE_PAYID", False, False) Then
                    If Not noPrint Then
                        theGrid.Cells(nRow, 0).Text = GetStrData(TPayableTable, "InvoiceNum").ToString.Trim
                        If Not TPayableTable.Get("InvDate").IsNull Then
                            theGrid.Cells(nRow, 1).Text = Format(TPayableTable.Get("InvDate").Value, "MMM dd, yyyy")
                        End If
                        theGrid.Cells(nRow, 2).Text = Format(nOrig, "$###,###,##0.00")
                        noPrint = True
                    Else
                        theGrid.Cells(nRow, 3).Text = GetStrData(TPayableTable, "InvoiceNum").ToString.Trim
                        If Not TPayableTable.Get("InvDate").IsNull Then
                            theGrid.Cells(nRow, 4).Text = Format(TPayableTable.Get("InvDate").Value, "MMM dd, yyyy")
                        End If
                        theGrid.Cells(nRow, 5).Text = Format(nOrig, "$###,###,##0.00")
                        nRow += 1
                        noPrint = False
                    End If
                End If
            End If
        Next
        ' The placement of the two tables depends on the iLicCode value.
        If iLicCode.ToString.Trim.ToUpper = "LICENSE_CODE_PLACEHOLDER" Then
            Pdoc.RenderDirect(0.28, 3.84, PGrid)
            Pdoc.RenderDirect(0.28, 7.31, theGrid)
        Else
            Pdoc.RenderDirect(0.28, 3.9, PGrid)
            Pdoc.RenderDirect(0.28, 7.38, theGrid)
        End If
        nCount = 0
        nRow = 0
        nOrig = 0
        noPrint = False
        [cDate] = Nothing
        nRec = 0
        PGrid = Nothing
        theGrid = Nothing
    End Sub

    ''' <summary>
    ''' Prepares the print document with 0.3-inch margins and Times New Roman, renders the cheque
    ''' face and then the invoice stubs between StartDoc and EndDoc, and shows the result in the
    ''' preview form before clearing the document.
    ''' </summary>
    Private Sub PrintCheque()
        Pdoc.Clear()
        Pdoc.AllowNonReflowableDocs = True
        Pdoc.PageLayout.PageSettings.LeftMargin = ".3in"
        Pdoc.PageLayout.PageSettings.RightMargin = ".3in"
        Pdoc.PageLayout.PageSettings.TopMargin = ".3in"
        Pdoc.PageLayout.PageSettings.BottomMargin = ".3in"
        Pdoc.Style.FontName = "Times New Roman"

        Pdoc.StartDoc()
        PrintChequeHeader()
        PrintCheqDetail()
        Pdoc.EndDoc()

        Dim PrintForm As New PreviewNew(Pdoc, "Print Cheque", True)
        PrintForm.Show(Me)
        PrintForm.Dispose()
        Pdoc.Clear()
        GC.Collect()
    End Sub

    ''' <summary>
    ''' Acts only when the pay type is CHEQUE and something has been applied. It prints the cheque
    ''' and then runs the normal posting, which still checks the balance and asks for confirmation.
    ''' </summary>
    Private Sub btnCheque_Click(sender As System.Object, e As System.EventArgs) Handles btnCheque.Click
        If CmbPayType.Text.ToString.Trim.ToUpper = "CHEQUE" Then
            If nApplied > 0 Then
                ' PrintChequeHeader reads the layout from the data folder, so the copy shipped
                ' beside the program is placed there on first use.
                If Not System.IO.File.Exists(iDataFilePath + "CHEQ_VSI.XML") Then
                    System.IO.File.Copy(Application.StartupPath + "\CHEQ_VSI.XML", iDataFilePath + "CHEQ_VSI.XML")
                End If
                PrintCheque()
                btnPost_Click(sender, e)
            Else
                MsgBox("Apply payment to outstanding Invoices! Zero amount applied", vbInformation, "Print Cheque")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Draws the cheque face directly on the page at positions taken from the fields of the
    ''' CHEQUE_DATE layout in CHEQ_VSI.XML: the date, the Write_Num text of the amount, the amount
    ''' in figures, and the vendor's name and address.
    ''' </summary>
    Private Sub PrintChequeHeader()
        Dim cDoll As String, nVert, nHorz, nAmount As Double, dEntry As Date, Font As Font, Font1 As Font
        nHorz = 0
        Font = New Font("TIMES NEW ROMAN", 9, FontStyle.Bold)
        Font1 = New Font("TIMES NEW ROMAN", 10, FontStyle.Bold)

        C1RepCheq.Load(iDataFilePath + "CHEQ_VSI.XML", "CHEQUE_DATE")
        Dim Rdefault As C1.C1Report.C1Report = New C1.C1Report.C1Report
        Rdefault = C1RepCheq
        ' The amount is rounded to cents once so that the written and numeric forms show the same
        ' value.
        nAmount = C1NAmount.Value
        nAmount = Math.Round(nAmount, 2)
        If Not C1DCheqDate.ValueIsDbNull Then
            dEntry = C1DCheqDate.Value
        Else
            dEntry = Now.Date
        End If

        ' Field positions are in twips; adding 575 and dividing by 1440 gives inches, so a Top of
        ' 865 places the text at exactly 1 inch.
        nVert = (Rdefault.Fields.Item("CHEQUEDATE").Top + 575) / 1440
        nHorz = (Rdefault.Fields.Item("CHEQUEDATE").Left + 575) / 1440
        Pdoc.Style.Font = Font1
        Pdoc.RenderDirectText(nHorz, nVert, Format(dEntry.Date, "MMM dd, yyyy"), 2, 0.2, Pdoc.Style)   'Cheque Date

        Pdoc.Style.Font = Font
        Pdoc.Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Left
        cDoll = Write_Num(nAmount).ToString.Trim
        nVert = (Rdefault.Fields.Item("WRITE_DOLL").Top + 575) / 1440
        nHorz = (Rdefault.Fields.Item("WRITE_DOLL").Left + 575) / 1440
        Pdoc.RenderDirectText(nHorz, nVert, cDoll.ToString.Trim, 6.81, 0.2, Pdoc.Style)   'Dollars Wrote

        Pdoc.Style.Font = Font1
        nVert = (Rdefault.Fields.Item("AMOUNT_NUM").Top + 575) / 1440
        nHorz = (Rdefault.Fields.Item("AMOUNT_NUM").Left + 575) / 1440
        Pdoc.RenderDirectText(nHorz, nVert, Format(nAmount, "###,###,##0.00"), 0.75, 0.2, Pdoc.Style) 'Amount Number

        ' Payee and address lines are drawn only when the vendor is found. The second address line
        ' is skipped when blank, and the last line is the string CityProv builds from the city,
        ' province and postal code.
        If TVendorTable.Find("VENDOR:" & PrepareStr(cVendCode.ToString), "VENDOR_VENDOR", False, False) Then
            nVert = (Rdefault.Fields.Item("PAYEE").Top + 575) / 1440
            nHorz = (Rdefault.Fields.Item("PAYEE").Left + 575) / 1440
            Pdoc.RenderDirectText(nHorz, nVert, GetStrData(TVendorTable, "Name").ToString.Trim, 2.78, 0.2, Pdoc.Style)
            nVert = (Rdefault.Fields.Item("ADDRESS1").Top + 575) / 1440
            nHorz = (Rdefault.Fields.Item("ADDRESS1").Left + 575) / 1440
            Pdoc.RenderDirectText(nHorz, nVert, GetStrData(TVendorTable, "Addr1").ToString.Trim, 2.78, 0.2, Pdoc.Style)
            If GetStrData(TVendorTable, "Addr2").ToString.Trim.Length > 0 Then
                nVert = (Rdefault.Fields.Item("ADDRESS2").Top + 575) / 1440
                nHorz = (Rdefault.Fields.Item("ADDRESS2").Left + 575) / 1440
                Pdoc.RenderDirectText(nHorz, nVert, GetStrData(TVendorTable, "Addr2").ToString.Trim, 2.78, 0.2, Pdoc.Style)
            End If

            cDoll = CityProv(GetStrData(TVendorTable, "City").ToString, GetStrData(TVendorTable, "Province").ToString, GetStrData(TVendorTable, "PostalCode").ToString)
            nVert = (Rdefault.Fields.Item("CITYPROV").Top + 575) / 1440
            nHorz = (Rdefault.Fields.Item("CITYPROV").Left + 575) / 1440
            Pdoc.RenderDirectText(nHorz, nVert, cDoll.ToString.Trim, 2.78, 0.2, Pdoc.Style)
        End If

        cDoll = Nothing
        nHorz = 0
        nVert = 0
        Rdefault = Nothing
        nAmount = 0
        dEntry = Nothing
        Font = Nothing
        Font1 = Nothing
    End Sub

End Class
