''' <summary>
''' Shows a cost and margin breakdown for one invoice. On load the form positions the shared invoice
''' table on the invoice number given to the constructor, then fills labels with the invoice's
''' parts, labour, supplies, discount and subtotal amounts. It totals part cost times quantity,
''' employee-hours totals and sublet subtotals, each by walking an index until the invoice number
''' changes or the table ends. It then shows each difference and its percentage of the sale amount
''' for parts, labour and the whole invoice.
''' </summary>
Public Class InvCost

    ''' <summary>
    ''' Invoice number that keys every Find and loop condition below.
    ''' </summary>
    Dim nInvoice As Int64

    Public Sub New(ByVal nInv As Int64)
        InitializeComponent()
        nInvoice = nInv

    End Sub

    Private Sub DisplayMarginDoll()

        ' These reads use the current invoice record, so Load must position TInvoiceTable first.
        lblParts.Text = Format(DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "Parts"), "$###,###,##0.00")
        lblLabour.Text = Format(DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "Labour"), "$###,###,##0.00")
        lblSupplies.Text = Format(DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "Supplies"), "$###,###,##0.00")
        lblDisCount.Text = Format(DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "DisCount"), "$###,###,##0.00")
        lblSubTot.Text = Format(DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "SubTot"), "$###,###,##0.00")

        Dim dPCost As Double = 0
        Dim dLCost As Double = 0
        Dim dTemp As Double = 0
        Dim dSale As Double = 0
        Dim dSubLet As Double = 0
        Dim dItem As Double = 0

        dTemp = DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "Parts")
        dSale = dTemp
        dPCost = 0

        SysVar.TInvPartTable.ActiveIndex = "INVPART_INVOICE"
        ' The loop relies on the index keeping one invoice's rows together and stops at the first
        ' row with a different INVOICE value.
        If SysVar.TInvPartTable.Find("INVOICE:" & nInvoice, "INVPART_INVOICE", False, False) = True Then
            Do While (DBFOpen.GetInt64Data(SysVar.TInvPartTable, "INVOICE") = nInvoice And _
                                    SysVar.TInvPartTable.EndOfTable = False)
                ' Line cost is unit cost times quantity, e.g. 4.50 × 3 adds 13.50.
                dItem = DBFOpen.GetDoubleData(SysVar.TInvPartTable, "Cost") * _
                        DBFOpen.GetInt64Data(SysVar.TInvPartTable, "Qty")
                dPCost += dItem
                SysVar.TInvPartTable.Next()
            Loop
        End If

        lblPartCost.Text = Format(dPCost, "$###,###,##0.00")

        dTemp -= dPCost
        lblPartDiff.Text = Format(dTemp, "$###,###,##0.00")
        ' A zero parts sale shows 0% instead of dividing by zero; e.g. sale 200 and cost 150 give
        ' 50 and 25.00%.
        If dSale <> 0 Then dTemp = (dTemp / dSale) Else dTemp = 0
        lblPartPercent.Text = Format(dTemp, "#,##0.00%")


        dSale = DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "Labour")
        dTemp = dSale
        dLCost = 0

        SysVar.TEmpHoursTable.ActiveIndex = "EMPHOURS_INVOICE"

        If SysVar.TEmpHoursTable.Find("INVOICE:" & nInvoice, "EMPHOURS_INVOICE", True, False) = True Then
            Do While (DBFOpen.GetInt64Data(SysVar.TEmpHoursTable, "INVOICE") = nInvoice And _
                                    SysVar.TEmpHoursTable.EndOfTable = False)
                dLCost += DBFOpen.GetDoubleData(SysVar.TEmpHoursTable, "TOTAL")

                SysVar.TEmpHoursTable.Next()
            Loop

        End If

        lblLabourCost.Text = Format(dLCost, "$###,###,##0.00")

        dSubLet = 0
        SysVar.TSubLetTable.ActiveIndex = "SUBLET_INVOICE"
        If SysVar.TSubLetTable.Find("INVOICE:" & nInvoice, "SUBLET_INVOICE", False, False) = True Then
            Do While (DBFOpen.GetInt64Data(SysVar.TSubLetTable, "INVOICE") = nInvoice And _
                                    SysVar.TSubLetTable.EndOfTable = False)
                dSubLet += DBFOpen.GetDoubleData(SysVar.TSubLetTable, "SUBTOTAL")
                SysVar.TSubLetTable.Next()
            Loop
        End If

        lblSubLet.Text = Format(dSubLet, "$###,###,##0.00")
        ' Labour margin deducts both hours cost and sublet, e.g. labour 300, hours 120, sublet 60
        ' give 120 and 40.00%.
        dTemp -= dLCost
        dTemp -= dSubLet
        lblLabourDiff.Text = Format(dTemp, "$###,###,##0.00")
        If dSale <> 0 Then dTemp = (dTemp / dSale) Else dTemp = 0
        lblLabourPercent.Text = Format(dTemp, "#,##0.00%")

        dSale = DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "SUBTOT")
        ' Supplies and discount add no cost here, but they are part of the SUBTOT sale figure.
        dTemp = dPCost + dSubLet + dLCost
        lblTotalCost.Text = Format(dTemp, "$###,###,##0.00")
        dTemp = dSale - dTemp
        LblInvDiff.Text = Format(dTemp, "$###,###,##0.00")
        dTemp = (dTemp / dSale)
        lblInvPercent.Text = Format(dTemp, "#,##0.00%")

        dPCost = 0
        dLCost = 0
        dTemp = 0
        dSale = 0
        dSubLet = 0
        dItem = 0
    End Sub

    Private Sub InvCost_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        SysVar.TInvoiceTable.Find("INVOICE:" & nInvoice, "INVOICE_INVOICE", False, False)
        DisplayMarginDoll()
        ' Only the captions change for US spelling; the amounts are the same.
        If SysFunc.RetIsItUS() = True Then
            lblLabCostCap.Text = "Labor Cost:"
            lblLabSaleCap.Text = "Labor:"

        End If

    End Sub

    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        ' Setting DialogResult closes the form when it is shown as a modal dialog.
        DialogResult = DialogResult.OK
    End Sub

End Class
