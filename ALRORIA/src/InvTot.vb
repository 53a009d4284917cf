''' <summary>
''' A form that shows the stored money totals of one invoice. New keeps the invoice number, Load
''' then calls LoadInvRec, which blanks the amount labels, sets tax captions from SysVar text, looks
''' up the invoice row in SysVar.TInvoiceTable and formats each amount field as currency. The GST
''' caption is first built from today's date, then rebuilt from the invoice date when the row has
''' one. Closing sets the number back to zero.
''' </summary>
Public Class InvTot
    ''' <summary>
    ''' Invoice number that is the lookup key and appears in the window title; set by New.
    ''' </summary>
    Private nInvoice As Long
    Private Sub LoadInvRec()
        ' Blanked first so that these labels stay empty when no invoice row matches.
        Me.lblParts.ResetText()
        Me.lblLabour.ResetText()
        Me.lblSupplies.ResetText()
        Me.lblDisCount.ResetText()
        Me.lblSubTot.ResetText()
        Me.lblGst.ResetText()
        Me.lblPst.ResetText()
        Me.lblOtherTax1.ResetText()
        Me.lblOtherTax2.ResetText()
        Me.lblInterest.ResetText()
        Me.lblTotal.ResetText()
        Me.lblAmt_Paid.ResetText()
        Me.lblOutStand.ResetText()

        ' A caption changes only when its SysVar text is non-blank; otherwise the label keeps its
        ' designer text.
        If SysVar.iGstText.ToString.Trim.Length > 0 Then                                               'GST
            Me.lblGstText.Text = GetTaxText("GST", Now.Date).ToString.Trim + ":"
        End If
        If (SysVar.iPstText.ToString.Trim.Length > 0) Then                                              'PST
            Me.lblPstText.Text = (SysVar.iPstText.ToString.Trim + ":")
        End If
        If (SysVar.iOtherTax1Text.ToString.Trim.Length > 0) Then                                        'Other Tax1
            Me.lblOtherTax1Text.Text = SysVar.iOtherTax1Text.ToString.Trim + ":"
        End If
        If (SysVar.iOtherTax2Text.ToString.Trim.Length > 0) Then                                        'Other Tax2
            Me.lblOtherTax2Text.Text = SysVar.iOtherTax2Text.ToString.Trim + ":"
        End If

        ' For invoice 1234 the key is "INVOICE:1234", searched on the "INVOICE_INVOICE" index.
        If SysVar.TInvoiceTable.Find("INVOICE:" & CStr(nInvoice), "INVOICE_INVOICE", False, False) Then
            ' The pattern gives 1234.5 as "$1,234.50" and 0 as "$0.00".
            Me.lblParts.Text = Format(DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "Parts"), "$###,###,##0.00")
            Me.lblLabour.Text = Format(DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "Labour"), "$###,###,##0.00")
            Me.lblSupplies.Text = Format(DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "Supplies"), "$###,###,##0.00")
            Me.lblDisCount.Text = Format(DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "DisCount"), "$###,###,##0.00")
            Me.lblSubTot.Text = Format(DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "SubTot"), "$###,###,##0.00")

            Me.lblGst.Text = Format(DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "Gst"), "$#,###,##0.00")
            Me.lblPst.Text = Format(DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "Pst"), "$#,###,##0.00")
            Me.lblOtherTax1.Text = Format(DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "OtherTax1"), "$#,###,##0.00")
            Me.lblOtherTax2.Text = Format(DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "OtherTax2"), "$#,###,##0.00")
            Me.lblInterest.Text = Format(DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "Interest"), "$#,###,##0.00")
            Me.lblTotal.Text = Format(DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "Total"), "$###,###,##0.00")
            Me.lblDebit.Text = Format(DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "Debit"), "$###,###,##0.00")
            Me.lblCredit.Text = Format(DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "Credit"), "$###,###,##0.00")

            Me.lblAmt_Paid.Text = Format(DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "Amt_Paid"), "$###,###,##0.00")
            Me.lblOutStand.Text = Format(DBFOpen.GetDoubleData(SysVar.TInvoiceTable, "Outstand"), "$###,###,##0.00")
            ' The GST caption is rebuilt from the invoice's own date; a null InvDate leaves the
            ' caption built from today's date.
            If (SysVar.TInvoiceTable.Get("InvDate").IsNull = False) Then
                If SysVar.iGstText.ToString.Trim.Length > 0 Then   'Gst
                    Me.lblGstText.Text = GetTaxText("GST", CDate(SysVar.TInvoiceTable.Get("InvDate").Value)).ToString.Trim + ":"
                End If
            End If
        End If
    End Sub
#Region "Desination Pat as Program Start Edit checking functions"

    Private Sub InvTot_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        nInvoice = 0
    End Sub

#End Region

    Private Sub InvTot_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadInvRec()
        Me.Top = 0
        Me.Left = 0

        ' Str puts a leading space before a non-negative number and Trim removes it, so 1234 gives
        ' "Invoice Total: 1234".
        Me.Text = "Invoice Total: " + Str(nInvoice).ToString.Trim
        If RetIsItUS() Then
            lblLabourCap.Text = "Labor:"
        End If
    End Sub
    ''' <summary>
    ''' InitializeComponent has to run before any label is touched, and nInvoice must be set before
    ''' Load runs LoadInvRec.
    ''' </summary>
    Public Sub New(ByVal nInv As Long)
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        nInvoice = nInv
    End Sub
End Class
