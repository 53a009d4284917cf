' Applies a percentage or dollar discount to one invoice, then recomputes that invoice's stored
' line taxes and header totals. Load reads whether parts, labour or both are discounted, and
' LoadDiscountRec then fetches the saved discount and the base amount used to convert between the
' two entry fields. The Validating handlers keep the percent and dollar fields in step. Save runs
' PostTots, which walks the invoice's parts rows, then its labour rows, writing each line's taxes,
' and finally rewrites the header's totals and outstanding balance. Every lookup is keyed on
' nInvoice, so the form needs the constructor that takes an invoice number; otherwise it stays 0.
Option Explicit On

Imports C1.Win.C1Input
Imports System.ComponentModel


Public Class FrmDiscount

    ''' <summary>
    ''' Key for every table lookup, built as "INVOICE:" plus this number; set only by the Friend
    ''' constructor and zeroed on close.
    ''' </summary>
    Dim nInvoice As Int64
    ''' <summary>
    ''' Base for converting between percent and dollar entries: the header's Labour total, plus its
    ''' Parts total, each counted only when that kind of discount is enabled. While it is zero,
    ''' neither field recalculates the other.
    ''' </summary>
    Dim nLabourAmt As Double
    ''' <summary>
    ''' lPartsDisc turns the discount on for parts lines; lPerEntry and lDollEntry record that the
    ''' matching field was edited, and lDollEntry alone decides in PostTots whether the typed dollar
    ''' figure replaces the summed line discounts.
    ''' </summary>
    Dim lPartsDisc, lPerEntry, lDollEntry As Boolean
    Dim lLabourDisc As Boolean
    Dim cLabSpell As String

    Public Sub New()
        InitializeComponent()
    End Sub

    Friend Sub New(ByVal nInv As Int64)
        Me.New()
        nInvoice = nInv
    End Sub
    
    ''' <summary>
    ''' Recomputes and writes back every parts line, every labour line and then the invoice header,
    ''' in that order, because the header figures are the sums gathered from the lines. The discount
    ''' lowers each line's price only for its tax calculations; each stored line total starts from
    ''' the full price.
    ''' </summary>
    Private Function PostTots() As Boolean
        Dim nNewSub, nNewTot, nInvLabTot, nInvPartTot, nInvLPGST As Double
        Dim nSupplies, nStrSubAmt, nLabPstAmt, nLineTot As Double
        Dim nLabOther1, nLabOther2, nLabTax1, nLabTax2 As Double
        Dim nLabOtherTax1, nLabOtherTax2, nTempAmt As Double
        Dim nDiscPer, nDiscount, nInvBalance, nInvPayments, nTemp1, nTemp2, nTemp3 As Double
        Dim InvDate As Date
        Dim nInvPrice, nSgTemp, nPartQty As Double
        Dim nTaxRate, nSupGst As Double

        ' Placeholder only; replaced from the header, or by today's date when the header has no
        ' date, before any tax rate is looked up.
        InvDate = "MARCH 1, 1980"
        ' If the header is not found, nothing is read or written and only the reset at the end
        ' runs.
        If SysVar.TInvoiceTable.Find("INVOICE:" & nInvoice, "INVOICE_INVOICE", False, False) Then
            If SysVar.TInvoiceTable.Get("InvDate").IsNull Then
                InvDate = Now.Date
            Else
                InvDate = SysVar.TInvoiceTable.Get("InvDate").Value.Date
            End If

            nSupplies = 0.0
            nNewSub = 0.0
            nDiscount = 0.0
            nDiscPer = CType(C1NDispPer.Value, Double)
            ' Values of 1 or more are read as whole percents and smaller values as fractions: 15
            ' becomes 0.15, while 0.15 is kept as 0.15.
            If nDiscPer >= 1.0 Then nDiscPer = nDiscPer / 100
            nInvLabTot = 0.0
            nInvPartTot = 0.0
            nInvLPGST = 0.0
            nLabPstAmt = 0.0
            nStrSubAmt = 0.0
            nTemp1 = 0.0
            nTemp2 = 0.0

            SysVar.TInvPartTable.ActiveIndex = "INVPART_INVOICE"
            If SysVar.TInvPartTable.Find("INVOICE:" & nInvoice, "INVPART_INVOICE", False, False) Then
                ' Walks the rows of the invoice index from the first match until the invoice
                ' number changes or the table ends, so it depends on that index grouping rows by
                ' invoice.
                While nInvoice = GetInt64Data(SysVar.TInvPartTable, "Invoice") And _
                    SysVar.TInvPartTable.EndOfTable = False

                    nInvPrice = 0.0
                    nTempAmt = 0.0
                    nLabOther1 = 0.0
                    nLabOther2 = 0.0
                    nLabTax1 = 0.0
                    nLabTax2 = 0.0
                    nInvPrice = GetDoubleData(SysVar.TInvPartTable, "Price")
                    nSgTemp = 0.0
                    ' Second copy of the price that feeds only the PST calculation. It is
                    ' discounted the same way, but only the first copy's discount is added to
                    ' nDiscount.
                    nSgTemp = GetDoubleData(SysVar.TInvPartTable, "Price")
                    ' Example at 0.15: a 200.00 price gives a 30.00 discount, so GST and other
                    ' taxes are worked on 170.00 and PST on 170.00 as well.
                    If lPartsDisc = True AndAlso CType(nDiscPer, Double) > 0.0 Then
                        nTempAmt = nInvPrice * nDiscPer
                        nTempAmt = System.Math.Round(nTempAmt, 2)
                        nDiscount += nTempAmt
                        nDiscount = System.Math.Round(nDiscount, 2)
                        nInvPrice -= nTempAmt
                        nInvPrice = System.Math.Round(nInvPrice, 2)
                        nTempAmt = nSgTemp * nDiscPer
                        nTempAmt = System.Math.Round(nTempAmt, 2)
                        nSgTemp -= nTempAmt
                        nSgTemp = System.Math.Round(nSgTemp, 2)
                    End If

                    ' The header's Parts figure sums the undiscounted prices. The discount is
                    ' subtracted once, later, from the subtotal.
                    nInvPartTot += GetDoubleData(SysVar.TInvPartTable, "Price")
                    nInvPartTot = System.Math.Round(nInvPartTot, 2)
                    ' Quantity passed to CalcOtherTax alongside the discounted price; labour rows
                    ' pass Hours in this position.
                    nPartQty = GetInt64Data(SysVar.TInvPartTable, "Qty")
                    If GetBooleanData(SysVar.TInvPartTable, "ChgOtherTax1") = True Then
                        nLabOther1 = SysFunc.CalcOtherTax("TAX1", nInvPrice, nPartQty)
                    End If

                    If GetBooleanData(SysVar.TInvPartTable, "ChgOtherTax2") = True Then
                        nLabOther2 = SysFunc.CalcOtherTax("TAX2", nInvPrice, nPartQty)
                    End If

                    If GetBooleanData(SysVar.TInvPartTable, "ChgGst") Then
                        nTaxRate = SysFunc.GetGSTPercent(InvDate)
                        nLabTax1 = nInvPrice * nTaxRate
                        nLabTax1 = System.Math.Round(nLabTax1, 2)
                    End If
                    nTaxRate = SysFunc.GetPSTPercent(InvDate)

                    If GetBooleanData(SysVar.TInvPartTable, "ChgPst") Then
                        nTaxRate = SysFunc.GetPSTPercent(InvDate)
                        nLabTax2 = nSgTemp * nTaxRate
                        nLabTax2 = System.Math.Round(nLabTax2, 2)
                    End If
                    nTemp1 += nLabOther1
                    nTemp2 += nLabOther2
                    nStrSubAmt += nLabTax2
                    nInvLPGST += nLabTax1
                    nStrSubAmt = System.Math.Round(nStrSubAmt, 2)
                    nInvLPGST = System.Math.Round(nInvLPGST, 2)
                    ' Line total is the undiscounted Price plus the taxes worked from the
                    ' discounted price. Example: 200.00 plus 8.50 GST at a 5% rate gives 208.50.
                    nNewTot = GetDoubleData(SysVar.TInvPartTable, "Price") + nLabTax1 + nLabTax2 + nLabOther1 + nLabOther2
                    nNewTot = System.Math.Round(nNewTot, 2)

                    ' If the lock fails, this row keeps its old stored values, but its amounts are
                    ' still counted in the header totals below.
                    If DBFOpen.LockRecord(SysVar.TInvPartTable, "Invoice Parts Record") = True Then
                        SysVar.TInvPartTable.PutDouble("Total", nNewTot)
                        SysVar.TInvPartTable.PutDouble("Gst", nLabTax1)
                        SysVar.TInvPartTable.PutDouble("Pst", nLabTax2)
                        SysVar.TInvPartTable.PutDouble("OtherTax1", nLabOther1)
                        SysVar.TInvPartTable.PutDouble("OtherTax2", nLabOther2)
                        SysVar.TInvPartTable.Post()
                        SysVar.TInvPartTable.Unlock(SysVar.TInvPartTable.CurrentRow.RowId)
                    End If
                    SysVar.TInvPartTable.Next()
                End While
            End If

            SysVar.TInvLabTable.ActiveIndex = "INVLAB_INVOICE"
            If SysVar.TInvLabTable.Find("INVOICE:" & nInvoice, "INVLAB_INVOICE", False, False) Then
                While nInvoice = GetInt64Data(SysVar.TInvLabTable, "Invoice") And _
                               SysVar.TInvLabTable.EndOfTable = False
                    nInvPrice = 0.0
                    nTempAmt = 0.0
                    nLabOtherTax1 = 0.0
                    nLabOtherTax2 = 0.0
                    nLabTax1 = 0.0
                    nLabTax2 = 0.0

                    nInvPrice = GetDoubleData(SysVar.TInvLabTable, "Price")
                    nSgTemp = 0.0
                    ' Labour PST is based on the PstAmt column, not Price: the line's undiscounted
                    ' PST base, discounted here on every run and never written back.
                    nSgTemp = GetDoubleData(SysVar.TInvLabTable, "PstAmt")
                    If lLabourDisc = True AndAlso CType(nDiscPer, Double) > 0.0 Then
                        nTempAmt = nInvPrice * nDiscPer
                        nTempAmt = System.Math.Round(nTempAmt, 2)
                        nDiscount += nTempAmt
                        nDiscount = System.Math.Round(nDiscount, 2)
                        nInvPrice -= nTempAmt
                        nInvPrice = System.Math.Round(nInvPrice, 2)

                        nTempAmt = nSgTemp * nDiscPer
                        nTempAmt = System.Math.Round(nTempAmt, 2)
                        nSgTemp -= nTempAmt
                        nSgTemp = System.Math.Round(nSgTemp, 2)
                    End If

                    ' Accumulated without per-row rounding, unlike the parts sum; it is rounded
                    ' once after the loop.
                    nInvLabTot += GetDoubleData(SysVar.TInvLabTable, "Price")

                    If GetBooleanData(SysVar.TInvLabTable, "ChgOtherTax1") = True Then
                        nLabOtherTax1 = SysFunc.CalcOtherTax("TAX1", nInvPrice, GetDoubleData(SysVar.TInvLabTable, "Hours"))
                    End If

                    If GetBooleanData(SysVar.TInvLabTable, "ChgOtherTax2") = True Then
                        nLabOtherTax2 = SysFunc.CalcOtherTax("TAX2", nInvPrice, GetDoubleData(SysVar.TInvLabTable, "Hours"))
                    End If

                    If GetBooleanData(SysVar.TInvLabTable, "ChgGst") Then
                        nTaxRate = SysFunc.GetGSTPercent(InvDate)
                        nLabTax1 = nInvPrice * nTaxRate
                        nLabTax1 = System.Math.Round(nLabTax1, 2)
                    End If
                    nTaxRate = SysFunc.GetPSTPercent(InvDate)

                    If GetBooleanData(SysVar.TInvLabTable, "ChgPst") = True Then
                        nLabTax2 = nSgTemp * nTaxRate
                        nLabTax2 = System.Math.Round(nLabTax2, 2)
                    End If
                    nTemp1 += nLabOtherTax1
                    nTemp2 += nLabOtherTax2
                    nStrSubAmt += nLabTax2
                    nStrSubAmt = System.Math.Round(nStrSubAmt, 2)
                    nInvLPGST += nLabTax1
                    nInvLPGST = System.Math.Round(nInvLPGST, 2)
                    nLineTot = GetDoubleData(SysVar.TInvLabTable, "Price") + nLabTax1 + nLabTax2 + nLabOtherTax1 + nLabOtherTax2
                    nLineTot = System.Math.Round(nLineTot, 2)

                    If DBFOpen.LockRecord(SysVar.TInvLabTable, "Invoice Labour Record") = True Then
                        SysVar.TInvLabTable.PutDouble("LineTotal", nLineTot)
                        SysVar.TInvLabTable.PutDouble("Gst", nLabTax1)
                        SysVar.TInvLabTable.PutDouble("Pst", nLabTax2)
                        SysVar.TInvLabTable.PutDouble("OtherTax1", nLabOtherTax1)
                        SysVar.TInvLabTable.PutDouble("OtherTax2", nLabOtherTax2)
                        SysVar.TInvLabTable.Post()
                        SysVar.TInvLabTable.Unlock(SysVar.TInvLabTable.CurrentRow.RowId)
                    End If
                    SysVar.TInvLabTable.Next()
                End While
            End If

            nInvPartTot = System.Math.Round(nInvPartTot, 2)
            nInvLabTot = System.Math.Round(nInvLabTot, 2)
            ' A dollar entry replaces the sum of the per-line discounts for the subtotal, while
            ' line taxes were still worked from the percentage.
            If lDollEntry = True Then
                nDiscount = CType(Me.C1NDiscount.Value, Double)
            Else
                nDiscount = System.Math.Round(nDiscount, 2)
            End If

            ' Example: 500.00 parts plus 300.00 labour less a 40.00 discount gives 760.00 before
            ' supplies.
            nNewSub = nInvPartTot + nInvLabTot

            nNewSub = nNewSub - nDiscount
            nNewSub = System.Math.Round(nNewSub, 2)
            nSupplies = 0.0

            ' With SupYn set, supplies are recomputed from a rate, either on the labour total or
            ' on the discounted subtotal depending on the system setting, and capped at the
            ' maximum dollar amount. Otherwise, any positive stored Supplies figure is kept.
            If GetBooleanData(SysVar.TInvoiceTable, "SupYn") = True Then
                If SysFunc.GetSupplyLabour() = True Then
                    nSupplies = nInvLabTot * SysFunc.GetSupRate()

                    If nSupplies > SysFunc.GetMaxSupDoll() Then nSupplies = SysFunc.GetMaxSupDoll()
                Else
                    nSupplies = nNewSub * SysFunc.GetSupRate()
                    If nSupplies > SysFunc.GetMaxSupDoll() Then nSupplies = SysFunc.GetMaxSupDoll()
                End If
            Else
                If GetDoubleData(SysVar.TInvoiceTable, "Supplies") > 0.0 Then
                    nSupplies = GetDoubleData(SysVar.TInvoiceTable, "Supplies")
                End If
            End If

            nSupplies = System.Math.Round(nSupplies, 2)
            nNewSub += nSupplies
            nTemp3 = 0.0
            ' PST on supplies depends on the header's ChgPst flag. GST on supplies below is
            ' charged with no flag check.
            If GetBooleanData(SysVar.TInvoiceTable, "ChgPst") = True Then
                nTemp3 = nSupplies * SysFunc.GetPSTPercent(InvDate)
                nTemp3 = System.Math.Round(nTemp3, 2)
            End If
            nSupGst = nSupplies * SysFunc.GetGSTPercent(InvDate)
            nSupGst = System.Math.Round(nSupGst, 2)
            nInvLPGST = System.Math.Round(nInvLPGST, 2)
            nStrSubAmt = System.Math.Round(nStrSubAmt, 2)
            nTemp1 = System.Math.Round(nTemp1, 2)
            nTemp2 = System.Math.Round(nTemp2, 2)

            If DBFOpen.LockRecord(SysVar.TInvoiceTable, "Invoice Header Record") = True Then
                SysVar.TInvoiceTable.PutDouble("Parts", nInvPartTot)
                SysVar.TInvoiceTable.PutDouble("Labour", nInvLabTot)
                SysVar.TInvoiceTable.PutDouble("Supplies", nSupplies)
                SysVar.TInvoiceTable.PutDouble("SubTot", nNewSub)
                ' The header GST and PST figures combine the line taxes with the tax on supplies.
                SysVar.TInvoiceTable.PutDouble("Gst", nInvLPGST + nSupGst)
                SysVar.TInvoiceTable.PutDouble("Pst", nStrSubAmt + nTemp3)
                SysVar.TInvoiceTable.PutDouble("OtherTax1", nTemp1)
                SysVar.TInvoiceTable.PutDouble("OtherTax2", nTemp2)

                ' Total adds the stored Interest to the subtotal, every line tax, the other taxes
                ' and the supplies taxes.
                nNewTot = nNewSub + nInvLPGST + nStrSubAmt + GetDoubleData(SysVar.TInvoiceTable, "Interest") + _
                          nTemp3 + nTemp1 + nTemp2 + nSupGst
                nNewTot = System.Math.Round(nNewTot, 2)
                SysVar.TInvoiceTable.PutDouble("Total", nNewTot)
                ' Outstanding is the total plus Debit and Credit, less Amt_Paid. Example: 800.00 +
                ' 0 + 0 − 300.00 gives 500.00.
                nInvBalance = nNewTot
                nInvBalance += GetDoubleData(SysVar.TInvoiceTable, "Debit")
                nInvBalance = System.Math.Round(nInvBalance, 2)
                nInvBalance += GetDoubleData(SysVar.TInvoiceTable, "Credit")
                nInvBalance = System.Math.Round(nInvBalance, 2)
                nInvPayments = GetDoubleData(SysVar.TInvoiceTable, "Amt_Paid")
                nInvBalance = nInvBalance - nInvPayments
                SysVar.TInvoiceTable.PutDouble("OutSTand", nInvBalance)
                SysVar.TInvoiceTable.PutDouble("Discount", nDiscount)
                SysVar.TInvoiceTable.PutDouble("DispPer", nDiscPer)

                ' Status is set to DUE only when a balance remains; a zero or negative balance
                ' leaves the existing status as it is.
                If nInvBalance > 0.0 Then SysVar.TInvoiceTable.PutString("Status", "DUE")
                SysVar.TInvoiceTable.Post()
                SysVar.TInvoiceTable.Unlock(SysVar.TInvoiceTable.CurrentRow.RowId)
            End If
        End If

        nNewSub = 0.0
        nInvBalance = 0.0
        nInvLabTot = 0.0
        nNewTot = 0.0
        nInvPartTot = 0.0
        nSupplies = 0.0
        nDiscPer = 0.0
        nDiscount = 0.0
        nTemp1 = 0.0
        nTemp2 = 0.0
        nStrSubAmt = 0.0
        nInvLabTot = 0.0
        nInvLPGST = 0.0
        nLabPstAmt = 0.0
        nLabTax1 = 0.0
        nLabTax2 = 0.0
        lDollEntry = False
        lPerEntry = False
        nTemp3 = 0.0
        nSgTemp = 0.0
        nTaxRate = 0.0
        nSupGst = 0.0
        nTempAmt = 0.0
        nLineTot = 0.0
        nInvPrice = 0.0
        nDiscount = 0.0
        nLabOtherTax1 = 0.0
        nLabOtherTax2 = 0.0
        InvDate = System.DateTime.MinValue

        ' Returns False on every path, and btnSave_Click does not use the result.
        Return False
    End Function

    ''' <summary>
    ''' Must run after the discount settings are read in Load, because the flags decide which header
    ''' totals make up nLabourAmt.
    ''' </summary>
    Private Sub LoadDiscountRec()

        nLabourAmt = 0.0
        lDollEntry = False
        lPerEntry = False

        If SysVar.TInvoiceTable.Find("INVOICE:" & nInvoice, "INVOICE_INVOICE", False, False) Then
            Me.C1NDispPer.Value = GetDoubleData(SysVar.TInvoiceTable, "DispPer")
            Me.C1NDiscount.Value = GetDoubleData(SysVar.TInvoiceTable, "Discount")
            If lLabourDisc = True Then
                nLabourAmt = GetDoubleData(SysVar.TInvoiceTable, "Labour")
            End If
            If lPartsDisc = True Then nLabourAmt += GetDoubleData(SysVar.TInvoiceTable, "Parts")
            ' Cleared again after the two field values are assigned, so any TextChanged raised by
            ' those assignments is not taken as user entry.
            lDollEntry = False
            lPerEntry = False
            Me.C1NDispPer.Focus()
        End If

    End Sub

    Private Sub FrmDiscount_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        nInvoice = 0
        nLabourAmt = 0.0
        lPartsDisc = False
        lLabourDisc = False
        cLabSpell = Nothing
        lPerEntry = False
        lDollEntry = False
        GC.Collect()
    End Sub

    Private Sub FrmDiscount_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Turning Enter into Tab moves focus out of the field, which raises its Validating handler
        ' and updates the other field.
        If e.KeyCode = Windows.Forms.Keys.Enter Then e.Handled = True : SendKeys.Send("{Tab}")
    End Sub

    ''' <summary>
    ''' The spelling is chosen first because the tooltips and captions are built from it. The
    ''' discount flags are then read before LoadDiscountRec, which relies on them.
    ''' </summary>
    Private Sub FrmDiscount_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        cLabSpell = "Labour"
        If SysFunc.RetIsItUS = True Then
            cLabSpell = "Labor"
        End If
        ToolTip.SetToolTip(C1NDispPer, "Enter Percent of " & cLabSpell.ToString & " Amount to Discount")
        ToolTip.SetToolTip(C1NDiscount, "Enter $$ Value to Discount from " & cLabSpell.ToString & " Amount of the invoice")
        ToolTip.SetToolTip(btnSave, "Save Discount and Exit")
        ToolTip.SetToolTip(btnCancel, "Close and Exit without saving Discount")

        lLabourDisc = False
        lPartsDisc = False
        lPartsDisc = SysFunc.GetDiscountSettings("PARTS")
        lLabourDisc = SysFunc.GetDiscountSettings("LABOUR")

        ' If neither discount is enabled, the title and message keep whatever text they already
        ' had, and nLabourAmt stays zero.
        If lLabourDisc = True And lPartsDisc = True Then
            Me.Text = "Invoice " & cLabSpell.ToString & "/Parts Discount"
            lblMsg.Text = "Discount Applies to Total " & cLabSpell.ToString & " and Parts amount of the Invoice"
        Else
            If lLabourDisc = True Then
                Me.Text = "Invoice " & cLabSpell.ToString & " Discount"
                lblMsg.Text = "Discount Applies to Total " & cLabSpell.ToString & " amount of the Invoice"
            End If
            If lPartsDisc = True Then
                Me.Text = "Invoice Parts Discount"
                lblMsg.Text = "Discount Applies to Total Parts amount of the Invoice"
            End If
        End If

        lDollEntry = False
        lPerEntry = False
        LoadDiscountRec()
    End Sub


    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' Clears the shared return value and closes the dialog with No, without posting anything.
        SysVar.iRetVal = ""
        Me.DialogResult = DialogResult.No
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        ' The dialog closes with OK whatever happened inside PostTots, including when a record
        ' lock failed.
        PostTots()
        Me.DialogResult = DialogResult.OK
    End Sub

    Private Sub C1NDiscount_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles C1NDiscount.TextChanged
        ' Any text change, typed or assigned, makes PostTots use this field's value as the
        ' discount.
        lDollEntry = True

    End Sub

    Private Sub C1NDiscount_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles C1NDiscount.Validating
        Dim nDiscount, nPerDiscVal As Double

        ' Writes the ratio to the percent field as a fraction, which PostTots keeps as it is
        ' because it is below 1.
        nDiscount = CType(Me.C1NDiscount.Value, Double)
        ' With no base amount there is nothing to divide by, and the percentage is left as it is.
        ' Example: 50 / 500 gives 0.10, and 0 clears it.
        If nLabourAmt > 0.0 AndAlso nDiscount >= 0.0 Then
            nPerDiscVal = nDiscount / nLabourAmt
            Me.C1NDispPer.Value = nPerDiscVal
        End If

        nPerDiscVal = 0.0
        nDiscount = 0.0

    End Sub

    Private Sub C1NDispPer_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C1NDispPer.TextChanged
        lPerEntry = True
    End Sub

    Private Sub C1NDispPer_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles C1NDispPer.Validating
        Dim nDiscPer As Double

        nDiscPer = 0.0
        nDiscPer = CType(Me.C1NDispPer.Value, Double)
        ' The same whole-percent or fraction rule as in PostTots: 10 and 0.10 both mean ten
        ' percent.
        If nDiscPer >= 1.0 Then nDiscPer = nDiscPer / 100

        ' Example: a base of 400.00 at 0.10 puts 40.00 in the dollar field. A zero or negative
        ' percentage leaves the dollar field unchanged.
        If nDiscPer > 0.0 Then
            If nLabourAmt > 0.0 Then
                C1NDiscount.Value = System.Math.Round((nLabourAmt * nDiscPer), 2)
            Else
                C1NDiscount.Value = 0
            End If
        End If
        nDiscPer = 0.0
    End Sub

End Class
