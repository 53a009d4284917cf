Imports VistaDB.Provider

''' <summary>
''' Vendor open invoices: parts received (INADJ, type RECEIVED) with a vendor invoice number
''' not yet posted are grouped by vendor and invoice, and the highlighted one is posted as a
''' PAYABLE invoice. OK is returned when anything was posted.
''' </summary>
Public Class FrmPVOpen
    ''' <summary>
    ''' Set once any invoice is posted in this session; BtnExit turns it into the dialog result, so
    ''' the caller learns whether Payables changed.
    ''' </summary>
    Private lPosted As Boolean

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub FrmPVOpen_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ToolTip.SetToolTip(DbGOpen, "Vendor invoices of parts received and not yet in Payables")
        ToolTip.SetToolTip(txtApCode, "Payable Type of the invoice")
        ToolTip.SetToolTip(btnPost, "Post the highlighted vendor invoice to Payables")
        ToolTip.SetToolTip(BtnExit, "Close and Exit Vendor Open Invoices Screen")
        LoadOpen()
    End Sub

    ''' <summary>
    ''' Enter works as Tab. The key is marked handled so no control receives it, and focus moves to
    ''' the next control.
    ''' </summary>
    Private Sub FrmPVOpen_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        If e.KeyChar = ChrW(13) Then
            e.Handled = True
            SendKeys.Send("{Tab}")
        End If
    End Sub

    ''' <summary>
    ''' Builds one grid row per vendor and invoice pair from receipts that are still unposted and
    ''' carry an invoice number. DATEREC is the earliest receipt date and PONUM the highest PO
    ''' number. AMOUNT is the sum of QTY times COST, so lines of 3 × 10.00 and 1 × 5.50 give 35.50.
    ''' It runs at load and again after each post.
    ''' </summary>
    Private Sub LoadOpen()
        Try
            Dim ds As New DataSet
            Dim da As New VistaDBDataAdapter()
            Dim cmd As New VistaDBCommand("SELECT VENDOR, PAYABLEINVOICE, MIN(DATEREC) AS DATEREC, MAX(PONUM) AS PONUM, SUM(QTY * COST) AS AMOUNT " _
                                        & "FROM INADJ WHERE TYPE = @TYPE AND PAYABLEPOSTED = @POSTED AND PAYINVBLANK = @BLANK " _
                                        & "GROUP BY VENDOR, PAYABLEINVOICE ORDER BY VENDOR, PAYABLEINVOICE", SysVar.TConn)
            cmd.Parameters.AddWithValue("@TYPE", "RECEIVED")
            cmd.Parameters.AddWithValue("@POSTED", False)
            cmd.Parameters.AddWithValue("@BLANK", False)
            da.SelectCommand = cmd
            da.Fill(ds, "OPEN")
            DbGOpen.DataSource = ds.Tables("OPEN")
            da.Dispose()
        Catch ex As Exception
            ' On an SQL error only a message is shown, and the grid keeps whatever source it had
            ' before.
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Vendor Open Invoices - SQL Error")
        End Try
        ' ShowSel runs even after a failed load, so the labels and dates match the row that is
        ' current.
        ShowSel()
    End Sub

    ''' <summary>
    ''' Clears both labels first, so having no current row leaves them blank instead of showing the
    ''' previous invoice.
    ''' </summary>
    Private Sub ShowSel()
        lblSel.Text = ""
        lblTotal.Text = ""
        If DbGOpen.CurrentRow Is Nothing Then Exit Sub
        Dim r As DataGridViewRow = DbGOpen.CurrentRow
        lblSel.Text = "Vendor: " & Convert.ToString(r.Cells("VENDOR").Value).Trim & "  " & SysFunc.GetVendorName(Convert.ToString(r.Cells("VENDOR").Value)) _
                    & vbCrLf & "Invoice: " & Convert.ToString(r.Cells("PAYABLEINVOICE").Value).Trim
        ' The invoice date defaults to the earliest receipt date. When DATEREC is not a date, the
        ' picker keeps its previous value.
        If IsDate(r.Cells("DATEREC").Value) Then dtpInvDate.Value = CDate(r.Cells("DATEREC").Value)
        ' The due date is always 30 days after whatever invoice date is showing, whether it was
        ' just set or kept.
        dtpDueDate.Value = dtpInvDate.Value.AddDays(30)
        ' Taxes go back to zero on every row change, so tax typed for one invoice never carries
        ' over to another.
        txtGst.Text = "0.00"
        txtPst.Text = "0.00"
        ShowTotal()
    End Sub

    Private Function Amount() As Double
        If DbGOpen.CurrentRow Is Nothing Then Return 0
        ' Val of the cell text gives 0 for an empty or null AMOUNT, and the result is rounded to
        ' cents.
        Return Math.Round(Val(Convert.ToString(DbGOpen.CurrentRow.Cells("AMOUNT").Value)), 2)
    End Function

    Private Sub ShowTotal()
        ' Total is Amount plus GST plus PST, e.g. 35.50 + 1.78 + 2.49 = 39.77.
        lblTotal.Text = "Amount: " & Format(Amount(), "$###,###,##0.00") & "   Total: " & Format(Amount() + Val(txtGst.Text) + Val(txtPst.Text), "$###,###,##0.00")
    End Sub

    Private Sub DbGOpen_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DbGOpen.SelectionChanged
        ShowSel()
    End Sub

    ''' <summary>
    ''' One handler serves both tax boxes, so the total label follows an edit once either box passes
    ''' validation.
    ''' </summary>
    Private Sub txtGst_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtGst.Validated, txtPst.Validated
        ShowTotal()
    End Sub

    ''' <summary>
    ''' All checks and the confirmation come before any write. The PAYABLE row is posted first, and
    ''' only then are the receipts marked.
    ''' </summary>
    Private Sub btnPost_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPost.Click
        If DbGOpen.CurrentRow Is Nothing Then Exit Sub
        ' Write access to payables maintenance is required; without it the click does nothing.
        If Not SysFunc.ScrAccess(SysVar.AP_MAINTENANCE, "W") Then Exit Sub
        Dim cVend As String = Convert.ToString(DbGOpen.CurrentRow.Cells("VENDOR").Value).Trim
        Dim cInv As String = Convert.ToString(DbGOpen.CurrentRow.Cells("PAYABLEINVOICE").Value).Trim
        Dim nPO As Long = CLng(Val(Convert.ToString(DbGOpen.CurrentRow.Cells("PONUM").Value)))
        Dim cApCode As String = txtApCode.Text.Trim.ToUpper
        ' The payable type is optional. A blank passes, and a non-blank code must exist in APTYPE,
        ' keyed padded to 20 characters.
        If cApCode.Length > 0 AndAlso Not SysVar.TAPTypeTable.Find("APCODE:" & SysFunc.PrepareStr(SysFunc.FillInSpace(cApCode, 20)), "APTYPE_APCODE", False, False) Then
            MsgBox("Payable Type not on File!", MsgBoxStyle.Critical, "Payable Type Validation")
            txtApCode.Focus()
            Exit Sub
        End If
        If MsgBox("Post Vendor Invoice " & cInv & " of " & cVend & " to Payables?", MsgBoxStyle.YesNo, "Vendor Open Invoices") <> MsgBoxResult.Yes Then Exit Sub
        ' Uses the same Amount and tax text as the label, so the posted Total matches the Total on
        ' screen.
        Dim nTotal As Double = Amount() + Val(txtGst.Text) + Val(txtPst.Text)
        ' Two separate counters: PayId is the key the payables screens use, and PayableId is the
        ' primary key.
        Dim nPayId As Long = SysFunc.NextId("PAYABLE", "PAYABLE_PAYID", "PAYID")
        Dim nPayableId As Long = SysFunc.NextId("PAYABLE", "PK_PAYABLEID", "PayableId")
        SysVar.TPayableTable.Insert()
        SysVar.TPayableTable.PutInt64("PayId", nPayId)
        SysVar.TPayableTable.PutInt64("PayableId", nPayableId)
        SysVar.TPayableTable.PutString("Vendor", cVend)
        SysVar.TPayableTable.PutString("InvoiceNum", cInv)
        SysVar.TPayableTable.PutDateTime("InvDate", dtpInvDate.Value.Date)
        SysVar.TPayableTable.PutDateTime("DueDate", dtpDueDate.Value.Date)
        SysVar.TPayableTable.PutString("ApCode", cApCode)
        ' The PO number is named only when it is above 0, e.g. "Parts Received P.O. # 1042".
        SysVar.TPayableTable.PutString("Descript", "Parts Received" & IIf(nPO > 0, " P.O. # " & nPO, ""))
        SysVar.TPayableTable.PutInt64("PONUM", nPO)
        SysVar.TPayableTable.PutDouble("Amount", Amount())
        SysVar.TPayableTable.PutDouble("Gst", Val(txtGst.Text))
        SysVar.TPayableTable.PutDouble("Pst", Val(txtPst.Text))
        SysVar.TPayableTable.PutDouble("Total", nTotal)
        SysVar.TPayableTable.PutDouble("Amt_Paid", 0.0)
        ' Nothing is paid yet, so OutSTand starts equal to Total and the status is DUE.
        SysVar.TPayableTable.PutDouble("OutSTand", nTotal)
        SysVar.TPayableTable.PutString("Status", "DUE")
        SysVar.TPayableTable.Post()
        ' The receipts of this vendor invoice are marked posted so they leave the open list.
        SysVar.TInAdjTable.ActiveIndex = "INADJ_VENDPV"
        ' Find with partial matching positions on the vendor's first row in INADJ_VENDPV. The loop
        ' walks that vendor's rows until the vendor changes or the table ends. Only unposted
        ' RECEIVED rows of this invoice are changed. A row that cannot be locked stays unposted
        ' and so stays in the open list.
        If SysVar.TInAdjTable.Find("VENDOR:" & SysFunc.PrepareStr(SysFunc.FillInSpace(cVend, 20)), "INADJ_VENDPV", True, False) Then
            Do While DBFOpen.GetStrData(SysVar.TInAdjTable, "Vendor").ToString.Trim = cVend And Not SysVar.TInAdjTable.EndOfTable
                If DBFOpen.GetStrData(SysVar.TInAdjTable, "PayableInvoice").ToString.Trim = cInv _
                   And DBFOpen.GetStrData(SysVar.TInAdjTable, "Type").ToString.Trim = "RECEIVED" _
                   And Not DBFOpen.GetBooleanData(SysVar.TInAdjTable, "PayablePosted") Then
                    If DBFOpen.LockRecord(SysVar.TInAdjTable, "Inventory Receipt Record") Then
                        SysVar.TInAdjTable.PutBoolean("PayablePosted", True)
                        SysVar.TInAdjTable.Post()
                        SysVar.TInAdjTable.Unlock(SysVar.TInAdjTable.CurrentRow.RowId)
                    End If
                End If
                ' Next runs for every row, matched or not, so the loop always advances.
                SysVar.TInAdjTable.Next()
            Loop
        End If
        lPosted = True
        ' Reloading drops the posted invoice from the grid and refreshes the selection panel.
        LoadOpen()
    End Sub

    Private Sub BtnExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        ' OK when at least one invoice was posted here, Cancel otherwise. Setting DialogResult
        ' closes a modal form.
        DialogResult = IIf(lPosted, DialogResult.OK, DialogResult.Cancel)
    End Sub
End Class
