''' <summary>
''' Labour lines of one invoice (INVLAB): "EDIT" adds and deletes lines, "VIEW" only lists them.
''' A line is priced at the labour code's rate; the parts linked to the code are added through
''' EstToInv.LabourPartToInvWo and the header totals worked by PostInvTots.
''' </summary>
Public Class InvLab
    ''' <summary>
    ''' Invoice number whose INVLAB lines the form lists, adds and deletes; also passed to
    ''' PostInvTots and the totals screen.
    ''' </summary>
    Private nInvoice As Long
    ''' <summary>
    ''' Held trimmed and upper-cased; only "VIEW" changes the screen, any other value leaves the add
    ''' and delete controls showing.
    ''' </summary>
    Private cMode As String

    Friend Sub New(ByVal nInv As Long, ByVal cM As String)
        InitializeComponent()
        nInvoice = nInv
        cMode = cM.ToString.Trim.ToUpper
    End Sub

    Private Sub InvLab_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' RetIsItUS picks the spelling, which every caption and tooltip below reuses.
        Dim cLab As String = IIf(SysFunc.RetIsItUS(), "Labor", "Labour")
        Me.Text = "Invoice " & cLab & " Detail"
        lblCode.Text = cLab & " Code:"
        ToolTip.SetToolTip(txtCode, "Enter " & cLab & " Code to add to the Invoice")
        ToolTip.SetToolTip(C1NQty, "Enter Hours")
        ToolTip.SetToolTip(btnAdd, "Add the " & cLab & " to the Invoice")
        ToolTip.SetToolTip(btnDelete, "Delete the " & cLab & " line selected")
        ToolTip.SetToolTip(btnTotals, "Show the Invoice Totals")
        ToolTip.SetToolTip(btnExit, "Close and Exit Invoice " & cLab & " Detail")
        lblInvoice.Text = "Invoice: " & CStr(nInvoice)
        C1NQty.Value = 1
        If cMode = "VIEW" Then
            ' In VIEW mode the code, hours, add and delete controls are hidden, so only the list,
            ' totals and exit stay usable.
            For Each c As Control In New Control() {lblCode, txtCode, lblQty, C1NQty, btnAdd, btnDelete}
                c.Visible = False
            Next
        End If
        LoadList()
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub InvLab_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' Enter is swallowed and sent on as Tab, so pressing Enter moves to the next control
        ' instead of triggering a default action.
        If e.KeyChar = Chr(13) Then
            e.Handled = True
            SendKeys.Send("{Tab}")
        End If
    End Sub

    Private Sub LoadList()
        Try
            ' Parameterised on the invoice number and ordered by DETID; a failure shows the
            ' message and leaves the grid as it was.
            Dim dbCmd As New VistaDB.Provider.VistaDBCommand("SELECT DETID, LABNO, DESCRIPT, HOURS, EACH, PRICE, GST, PST, OTHERTAX1, OTHERTAX2, LINETOTAL FROM INVLAB WHERE INVOICE = @N ORDER BY DETID", SysVar.TConn)
            dbCmd.Parameters.AddWithValue("@N", nInvoice)
            Dim dbAdp As New VistaDB.Provider.VistaDBDataAdapter With {.SelectCommand = dbCmd}
            Dim ds As New DataSet
            dbAdp.Fill(ds, "INVLAB")
            DgvDet.DataSource = ds.Tables("INVLAB")
            dbAdp.Dispose()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Invoice Labour Detail - SQL Error")
        End Try
    End Sub

    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        Dim cLabNo As String = txtCode.Text.ToString.Trim.ToUpper
        ' Hours are rounded to two places before use, so 1.256 is stored as 1.26.
        Dim nHours As Double = Math.Round(CDbl(Val(C1NQty.Value)), 2)
        If cLabNo.Length = 0 Then
            MsgBox("Please Enter a Labour Code.", MsgBoxStyle.Critical, Me.Text)
            txtCode.Focus()
            Exit Sub
        End If
        ' The code is padded to 20 characters to match the index key; a successful Find leaves
        ' TLabourTable on that row, which Price and Descript are read from below.
        If Not SysVar.TLabourTable.Find("LABNO:" & SysFunc.PrepareStr(SysFunc.FillInSpace(cLabNo, 20)), "LABOUR_LABNO", False, False) Then
            MsgBox("Labour Code Not on file.", MsgBoxStyle.Critical, Me.Text)
            txtCode.Focus()
            Exit Sub
        End If
        If nHours <= 0 Then
            MsgBox("Please Enter Hours greater than zero.", MsgBoxStyle.Critical, Me.Text)
            C1NQty.Focus()
            Exit Sub
        End If
        ' Positions TInvoiceTable on the invoice for the reads below; if it is not found the add
        ' stops silently.
        If Not SysVar.TInvoiceTable.Find("INVOICE:" & nInvoice, "INVOICE_INVOICE", False, False) Then Exit Sub
        Dim dInvDate As Date = Now.Date
        ' An empty invoice date falls back to today; the date chooses the GST and PST rates.
        If Not SysVar.TInvoiceTable.Get("InvDate").IsNull Then dInvDate = CDate(SysVar.TInvoiceTable.Get("InvDate").Value)
        Dim lChgPst As Boolean = DBFOpen.GetBooleanData(SysVar.TInvoiceTable, "ChgPst")
        Dim nDisp As Double = DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "DispPer")
        ' DispPer may hold a fraction or a percent: 10 becomes 0.10, while 0.1 stays 0.1.
        If nDisp >= 1 Then nDisp = nDisp / 100
        Dim nEach As Double = DBFOpen.GetDoubleData(SysVar.TLabourTable, "Price")
        ' Example: 2.5 hours at 80.00 gives 200.00.
        Dim nPrice As Double = Math.Round(nHours * nEach, 2)
        ' Taxes are worked on the price less the labour discount, which PostInvTots takes off the
        ' subtotal.
        Dim nBase As Double = nPrice
        ' With the labour discount on and 10%, the base is 200 - 20 = 180, so GST at 5% is 9.00.
        If SysFunc.GetDiscountSettings("LABOUR") And nDisp > 0 Then nBase = nPrice - nPrice * nDisp
        Dim nGst As Double = Math.Round(nBase * SysFunc.GetGSTPercent(dInvDate), 2)
        Dim nPst As Double = 0.0
        If lChgPst Then nPst = Math.Round(nBase * SysFunc.GetPSTPercent(dInvDate), 2)
        SysVar.TInvLabTable.Insert()
        SysVar.TInvLabTable.PutInt64("DetId", SysFunc.ReturnInvLabId())
        SysVar.TInvLabTable.PutInt64("Invoice", nInvoice)
        SysVar.TInvLabTable.PutString("LabNo", cLabNo)
        SysVar.TInvLabTable.PutString("Descript", DBFOpen.GetStrData(SysVar.TLabourTable, "Descript").ToString.Trim)
        SysVar.TInvLabTable.PutDouble("Each", nEach)
        SysVar.TInvLabTable.PutDouble("Hours", nHours)
        SysVar.TInvLabTable.PutDouble("Price", nPrice)
        ' LineTotal is the undiscounted price plus taxes, e.g. 200.00 + 9.00 + 0 = 209.00.
        SysVar.TInvLabTable.PutDouble("LineTotal", Math.Round(nPrice + nGst + nPst, 2))
        SysVar.TInvLabTable.PutDouble("Gst", nGst)
        SysVar.TInvLabTable.PutDouble("Pst", nPst)
        ' PstAmt keeps the full price, not the discounted base.
        SysVar.TInvLabTable.PutDouble("PstAmt", nPrice)
        SysVar.TInvLabTable.PutDouble("OtherTax1", 0.0)
        SysVar.TInvLabTable.PutDouble("OtherTax2", 0.0)
        SysVar.TInvLabTable.PutBoolean("ChgPst", lChgPst)
        SysVar.TInvLabTable.PutBoolean("ChgGst", True)
        SysVar.TInvLabTable.PutBoolean("ChgOtherTax1", False)
        SysVar.TInvLabTable.PutBoolean("ChgOtherTax2", False)
        SysVar.TInvLabTable.PutDateTime("InvDate", dInvDate.Date)
        SysVar.TInvLabTable.PutString("UserId", SysVar.iUserId.ToString.Trim)
        SysVar.TInvLabTable.PutDateTime("ChgDate", Now)
        SysVar.TInvLabTable.Post()
        ' The new row is unlocked once posted.
        SysVar.TInvLabTable.Unlock(SysVar.TInvLabTable.CurrentRow.RowId)
        ' The code's parts are added before the totals are posted, so the header totals include
        ' them.
        EstToInv.LabourPartToInvWo(nInvoice, cLabNo, "INVOICE")
        EstToInv.PostInvTots(nInvoice)
        txtCode.Clear()
        C1NQty.Value = 1
        LoadList()
        txtCode.Focus()
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        ' Nothing is done when no grid row is selected.
        If DgvDet.CurrentRow Is Nothing Then Exit Sub
        Dim nDetId As Long = CLng(DgvDet.CurrentRow.Cells("DETID").Value)
        If MsgBox("Delete Labour line selected?", MsgBoxStyle.YesNo, Me.Text) = MsgBoxResult.No Then Exit Sub
        ' The line goes only when it is found and locked; otherwise nothing is deleted, but the
        ' list still reloads.
        If SysVar.TInvLabTable.Find("DETID:" & nDetId, "INVLAB_DETID", False, False) AndAlso DBFOpen.LockRecord(SysVar.TInvLabTable, "Invoice Labour Record") Then
            SysVar.TInvLabTable.Delete()
            EstToInv.PostInvTots(nInvoice)
        End If
        LoadList()
    End Sub

    Private Sub btnTotals_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTotals.Click
        ' Shown modally and disposed when it closes.
        Dim Tot As New InvTot(nInvoice)
        Tot.ShowDialog(Me)
        Tot.Dispose()
    End Sub
End Class
